' Handles the main form's settings buttons, the licence lookup, folder pickers, the warehouse
' count page and a three-step product import. In the import, one button reads a file and splits it
' into lines, and the first line's fields label the mapping page. A second button turns each
' mapped line into an ImportLine and binds them to the ImportLines grid through a DataTable. Then
' the rows are either checked for existing product numbers or written to the product database one
' by one. The lines and the file name stay in form fields between the steps, and the loops rely on
' the DataTable's column order.
Imports System.IO

Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        ' Only runs when the licence terms have been accepted. It posts the PIN as a form
        ' parameter and puts the trimmed reply into txtLicence, whose TextChanged handler then
        ' applies it. Any failure is logged and leaves the field unchanged.
        Try
            If AcceptLicence.GetAccepted Then
                Dim cu As New vbCURL("http://h3.licence.example/", False)
                cu.Init()
                cu.AddParam("_mod", "HunterSyncService", 0)
                cu.AddParam("_cmd", "LicenceFromPin", 0)
                cu.AddParam("_pin", txtPIN.Text, 0)
                cu.Execute()
                Me.txtLicence.Text = cu.ResponseContent.Trim
            End If

        Catch ex As Exception
            Tools.ExceptToLog(ex, "MainForm", "HentLisens", "")
        End Try

    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        SaveSettings()
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        ShowPage("pgHtFile")
    End Sub

    Private Sub MainForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Validation runs once the form is visible, so the message can be seen, and then the about
        ' page is shown.
        ShowMessage("Validerer oppsett")
        ValidateSetup()
        ShowPage("pgAbout")
    End Sub

    Private Sub fsStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fsStart.Click
        ' Settings are saved first, so the scanner starts only after the form's current values
        ' have been stored.
        SaveSettings()
        StartFileScanner()
    End Sub

    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        Try
            ' Starts the dialog in the folder already typed if it exists, otherwise in the default
            ' offer path from Tools.
            If IO.Directory.Exists(txtHtPathOffer.Text) Then
                FBD.SelectedPath = txtHtPathOffer.Text
            Else
                FBD.SelectedPath = Tools.HtPathTilbud
            End If
            If FBD.ShowDialog() = DialogResult.OK Then
                ' The chosen path is checked again and normalised with FixPath before it replaces
                ' the text box value. On Cancel the old value stays.
                If IO.Directory.Exists(FBD.SelectedPath) Then
                    Dim s As String = FBD.SelectedPath
                    s = Tools.FixPath(s)
                    txtHtPathOffer.Text = s
                End If
            End If

        Catch ex As Exception
            Tools.ExceptToLog(ex, "MainForm", "select Tilbud Folder", "")
        End Try

    End Sub

    Private Sub fsStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fsStop.Click
        StopFileScanner()
    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops the file scanner whenever the form closes, whichever way it is closed.
        StopFileScanner()
    End Sub

    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        ' Saving and then reloading puts the stored values back on the form before the setup is
        ' validated again.
        SaveSettings()
        LoadSettings()
        Me.ValidateSetup()
        ShowPage("pgAbout")
    End Sub

    Private Sub txtLicence_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLicence.TextChanged
        ' Fires on every edit, including the text set by the licence lookup, so the valid-to date
        ' shown always follows the trimmed current text.
        _Licence.SetLicence(txtLicence.Text.Trim)
        txtValidTo.Text = _Licence.ValidTo.ToString
    End Sub

    ''' <summary>
    ''' Clears the fourteen header labels so that a file with fewer columns shows no leftover names
    ''' from an earlier file.
    ''' </summary>
    Private Sub ResetProdMapLabels()
        Me.pcol1.Text = ""
        Me.pcol2.Text = ""
        Me.pcol3.Text = ""
        Me.pcol4.Text = ""
        Me.pcol5.Text = ""
        Me.pcol6.Text = ""
        Me.pcol7.Text = ""
        Me.pcol8.Text = ""
        Me.pcol9.Text = ""
        Me.pcol10.Text = ""
        Me.pcol11.Text = ""
        Me.pcol12.Text = ""
        Me.pcol13.Text = ""
        Me.pcol14.Text = ""
    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        Try
            ' Unbinds the grid first, so no rows from an earlier import stay visible while a new
            ' file is chosen.
            Me.ImportLines.DataSource = Nothing 'binding to Nothing
            Me.ImportLines.Update()
            Dim MyLines As String
            Dim OpenFileDialog1 As New OpenFileDialog()
            OpenFileDialog1.InitialDirectory = Tools.RootPath
            OpenFileDialog1.Filter = "Alle Filer (*.*)|*.*|Lagrede filer (*.imp)|*.imp"
            OpenFileDialog1.FilterIndex = 1
            OpenFileDialog1.Multiselect = False
            OpenFileDialog1.ShowDialog()
            ' An empty file name means the dialog was cancelled, and nothing else happens.
            If OpenFileDialog1.FileName.CompareTo("") <> 0 Then
                ' The path is kept so that the mapping step can read the file again with another
                ' encoding.
                ProductImportFileName = OpenFileDialog1.FileName
                MyLines = Tools.GetFileContent(OpenFileDialog1.FileName)
                ' Splitting on CR alone leaves the LF of a CRLF pair at the start of each
                ' following line. Trimming each field later removes it.
                Me.ProductImportLines = MyLines.Split(ControlChars.Cr)
                ResetProdMapLabels()
                ' A file with no CR at all gives one element, so no mapping page is shown for it.
                If Me.ProductImportLines.Length > 1 Then
                    Dim FirstLine As String = ProductImportLines(0)
                    Dim MyFields As String() = FirstLine.Split(";")
                    Dim Cnt As Integer = 1
                    ' Only the first fourteen header fields get a label; any further fields match
                    ' no Case and are ignored.
                    For Each MyField In MyFields
                        Select Case Cnt
                            Case 1
                                pcol1.Text = MyField.Trim
                            Case 2
                                pcol2.Text = MyField.Trim
                            Case 3
                                pcol3.Text = MyField.Trim
                            Case 4
                                pcol4.Text = MyField.Trim
                            Case 5
                                pcol5.Text = MyField.Trim
                            Case 6
                                pcol6.Text = MyField.Trim
                            Case 7
                                pcol7.Text = MyField.Trim
                            Case 8
                                pcol8.Text = MyField.Trim
                            Case 9
                                pcol9.Text = MyField.Trim
                            Case 10
                                pcol10.Text = MyField.Trim
                            Case 11
                                pcol11.Text = MyField.Trim
                            Case 12
                                pcol12.Text = MyField.Trim
                            Case 13
                                pcol13.Text = MyField.Trim
                            Case 14
                                pcol14.Text = MyField.Trim
                        End Select
                        Cnt += 1
                    Next
                    ShowPage("pgProdMapping")
                End If

            End If
        Catch ex As Exception
            Tools.Log("!! MainForm::LastInnFilToolStripMenuItem_Click >> " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Counts products whose PRODID equals the trimmed name, with single quotes doubled so they
    ''' stay inside the SQL literal. Any error, such as an empty result, is logged and gives False,
    ''' so "not found" and "failed" look the same to the caller.
    ''' </summary>
    Public Function ProductExists(ByVal [Product] As String) As Boolean
        Try
            Dim ds As DataSet
            Dim sql As String = "SELECT count(PK_PRODID) FROM G_PROD WHERE PRODID='" & [Product].Trim.Replace("'", "''") & "'"
            ds = _Mamut.ExecSql(sql, "PRODID")
            Dim dr As DataRow = ds.Tables(0).Rows(0)
            Dim existCnt As Integer = Tools.StrToIntDef(dr(0).ToString, 0)
            If existCnt > 0 Then
                Return True
            End If
        Catch ex As Exception
            Tools.Log("!! MainForm::ProductExists >> " & ex.Message)
        End Try
        Return False
    End Function

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        Try
            Dim cnt As Integer
            Dim importLineCnt As Integer
            Dim initialLinecnt As Integer
            importLineCnt = Me.ImportLines.RowCount
            initialLinecnt = Me.ImportLines.RowCount
            Me.ProgressBar1.Maximum = Me.ImportLines.RowCount
            Me.ImportLines.FirstDisplayedScrollingRowIndex = 0
            ' Stops at RowCount - 2, so the grid's last row is never checked.
            For cnt = 0 To importLineCnt - 2
                ' Rows with an empty product number are marked in one colour. Rows with a number
                ' get one colour if the product exists and another if it does not. In every case
                ' the hidden Valid cell (column 9) is reset to 0.
                If Me.ImportLines.Rows(cnt).Cells(0).Value.ToString <> "" Then
                    If ProductExists(Me.ImportLines.Rows(cnt).Cells(0).Value.ToString) Then
                        Me.ImportLines.Rows(cnt).DefaultCellStyle.BackColor = Color.PaleGreen
                        Me.ImportLines.Rows(cnt).DefaultCellStyle.ForeColor = Color.Black
                        Me.ImportLines.Rows(cnt).Cells(9).Value = 0
                        Me.ImportLines.Update()
                    Else
                        Me.ImportLines.Rows(cnt).DefaultCellStyle.BackColor = ColorTranslator.FromHtml("#fdd197")
                        Me.ImportLines.Rows(cnt).DefaultCellStyle.ForeColor = Color.Black
                        Me.ImportLines.Rows(cnt).Cells(9).Value = 0
                        Me.ImportLines.Update()
                    End If
                Else
                    Me.ImportLines.Rows(cnt).DefaultCellStyle.BackColor = Color.PaleVioletRed
                    Me.ImportLines.Rows(cnt).DefaultCellStyle.ForeColor = Color.Black
                    Me.ImportLines.Rows(cnt).Cells(9).Value = 0
                    Me.ImportLines.Update()
                End If
                ' Keeps the current row in view with up to 14 rows above it. For example, at cnt =
                ' 20 the first displayed row becomes 6.
                If cnt > 14 Then
                    Me.ImportLines.FirstDisplayedScrollingRowIndex = cnt - 14
                End If
                Me.ProgressBar1.Value = cnt
                StatusLabel.Text = "Behandler: " & (cnt + 1).ToString & " av " & initialLinecnt.ToString
                ' The loop runs on the UI thread, so repainting here is what makes the progress
                ' bar and status text change during a long run.
                Me.Update()
            Next
            Me.ProgressBar1.Value = 0
            StatusLabel.Text = "Status: "
            Me.Update()
        Catch ex As Exception
            Tools.Log("!! MainForm::ValidateLines >> " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the main group, and only if it is found, the subgroup, storing each id on the line.
    ''' A missing main group marks both group cells (columns 7 and 8), and a missing subgroup marks
    ''' only cell 8. An empty group name leaves the ids at their current values.
    ''' </summary>
    Public Sub SetGroup(ByRef prod As ImportLine, ByVal row As Integer)
        Try
            Dim grpId As Integer = 0
            Dim subgrpId As Integer = 0
            If prod.Group <> "" Then
                grpId = GetMainGroupId(prod.Group)
                If grpId > 0 Then
                    prod.GroupId = grpId
                    If prod.SubGroup <> "" Then
                        subgrpId = GetSubGroupId(grpId, prod.SubGroup)
                        If subgrpId > 0 Then
                            prod.SubGroupId = subgrpId
                        Else
                            ImportLines.Rows(row).Cells(8).Style.BackColor = Color.PaleVioletRed
                        End If
                    End If
                Else
                    'Viser at gruppenavn som er oppgitt ikke eksisterer.
                    ImportLines.Rows(row).Cells(7).Style.BackColor = Color.PaleVioletRed
                    ImportLines.Rows(row).Cells(8).Style.BackColor = Color.PaleVioletRed
                End If
            End If
        Catch ex As Exception
            Tools.Log("!! MainForm::SetGroup >> " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Finds a top-level group (PARENTID IS NULL) whose description equals the upper-cased name.
    ''' When nothing matches, Rows(0) throws and is logged, so 0 means "not found or failed".
    ''' </summary>
    Public Function GetMainGroupId(ByVal [Group] As String) As Integer
        Dim grpId As Integer = 0
        Try
            Dim ds As DataSet
            Dim sql As String = "select PK_ID from G_PRODGROUP WHERE PARENTID IS NULL AND DESCRIPTION = '" & [Group].ToUpper.Replace("'", "''") & "'"
            ds = _Mamut.ExecSql(sql, "PRODID")
            Dim dr As DataRow = ds.Tables(0).Rows(0)
            grpId = Tools.StrToIntDef(dr(0).ToString, 0)
        Catch ex As Exception
            Tools.Log("!! MainForm::GetMainGroupId >> " & ex.Message)
        End Try
        Return grpId
    End Function

    ''' <summary>
    ''' Same lookup as GetMainGroupId, but limited to children of the given main group id. It
    ''' returns 0 when there is no match.
    ''' </summary>
    Public Function GetSubGroupId(ByVal MainGroupId As Integer, ByVal Group As String) As Integer
        Dim grpId As Integer = 0
        Try
            Dim ds As DataSet
            Dim sql As String = "select PK_ID from G_PRODGROUP WHERE PARENTID=" & MainGroupId.ToString & " AND DESCRIPTION = '" & Group.ToUpper.Replace("'", "''") & "'"
            ds = _Mamut.ExecSql(sql, "PRODID")
            Dim dr As DataRow = ds.Tables(0).Rows(0)
            grpId = Tools.StrToIntDef(dr(0).ToString, 0)
        Catch ex As Exception
            Tools.Log("!! MainForm::GetSubGroupId >> " & ex.Message)
        End Try
        Return grpId
    End Function

    Public Function UpdateProduct(ByVal Prod As ImportLine, ByVal row As Integer) As Boolean
        Dim returnValue As Boolean = False
        Try
            ' Group ids are resolved first because the fields below are written only when those
            ' ids are above 0.
            Me.SetGroup(Prod, row)
            ' The product object is late bound, so its members are resolved at run time. A return
            ' of 1 from Get is treated as "product exists".
            Dim objMyProd As Object = _Mamut.Instance.createproductobject()
            objMyProd.NewInit(_Mamut.Instance)
            Dim PresentCode As Object = objMyProd.Get(Prod.ProductNumber)
            Dim MyProd As Object = objMyProd
            If PresentCode = 1 Then
                'Produkt funnet
            Else
                ' With update-only checked, unknown product numbers are not created and the row is
                ' reported as failed.
                If cbUpdateOnly.Checked Then
                    MyProd = Nothing
                Else
                    ' A nonzero CreateNew is taken as success, and the new product gets the
                    ' trimmed product number.
                    If objMyProd.CreateNew <> 0 Then
                        MyProd = objMyProd
                        MyProd.Prodid = Prod.ProductNumber.Trim
                    Else
                        MyProd = Nothing
                    End If
                End If
            End If
            If MyProd Is Nothing Then
                returnValue = False
            Else
                ' Values are written only when present, so blank fields leave the stored data
                ' unchanged. An unparsable price becomes -1 in the mapping step and is skipped
                ' here, for example "abc" gives -1, which is not > 0.
                If Prod.PriceIn > 0 Then
                    MyProd.Pricein = Prod.PriceIn
                End If
                If Prod.PriceOut > 0 Then
                    MyProd.Priceout = Prod.PriceOut
                End If
                If Prod.Ean <> "" Then
                    MyProd.Eancode = Prod.Ean
                End If
                If Prod.Description <> "" Then
                    MyProd.Desc = Prod.Description
                End If
                If Prod.GroupId > 0 Then
                    MyProd.Data21 = Prod.GroupId
                    ' A subgroup id is written only together with a main group id.
                    If Prod.SubGroupId > 0 Then
                        MyProd.Data21b = Prod.SubGroupId
                    End If
                End If
                'Webkat: only a new product starts without a web picture.
                If PresentCode <> 1 Then MyProd.Webpicid = Nothing
                ' The row counts as updated only when Save returns 1. Any exception is logged and
                ' also gives False.
                If MyProd.Save = 1 Then
                    returnValue = True
                End If
            End If

        Catch ex As Exception
            Tools.Log("!! MainForm::UpdateProduct >> " & ex.Message)
        End Try

        Return returnValue
    End Function

    Private Sub btnProdImpUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdImpUpdate.Click
        Try
            ' Nothing is changed unless the user answers Yes to the prompt.
            If MsgBox("Vi anbefaler at du kjører backup av Mamut før du kjører denne type oppgradering." & Tools.Crlf & "Vil du fortsette oppdateringen?", MsgBoxStyle.YesNo, "Oppdatering av Mamut") = MsgBoxResult.Yes Then
                Dim cnt As Integer
                Dim importLineCnt As Integer
                Dim initialLinecnt As Integer
                importLineCnt = Me.ImportLines.RowCount
                initialLinecnt = Me.ImportLines.RowCount
                Me.ProgressBar1.Maximum = Me.ImportLines.RowCount
                Me.ImportLines.FirstDisplayedScrollingRowIndex = 0
                ' Like the check loop, this stops at RowCount - 2, so the last grid row is not
                ' sent.
                For cnt = 0 To importLineCnt - 2
                    Me.ImportLines.Rows(cnt).DefaultCellStyle.BackColor = Color.White
                    Me.ImportLines.Update()
                    ' Column 10 holds the ImportLine object itself, and the row index lets
                    ' SetGroup colour that row's group cells.
                    If Me.UpdateProduct(ImportLines.Rows(cnt).Cells(10).Value, cnt) Then
                        Me.ImportLines.Rows(cnt).DefaultCellStyle.BackColor = ColorTranslator.FromHtml("#282828")
                        Me.ImportLines.Rows(cnt).DefaultCellStyle.ForeColor = Color.PaleGreen
                        ' The hidden Valid cell records the outcome: 1 for saved, 0 otherwise.
                        Me.ImportLines.Rows(cnt).Cells(9).Value = 1
                        Me.ImportLines.Update()
                    Else
                        Me.ImportLines.Rows(cnt).DefaultCellStyle.BackColor = ColorTranslator.FromHtml("#282828")
                        Me.ImportLines.Rows(cnt).DefaultCellStyle.ForeColor = Color.PaleVioletRed
                        Me.ImportLines.Rows(cnt).Cells(9).Value = 0
                        Me.ImportLines.Update()
                    End If
                    If cnt > 14 Then
                        Me.ImportLines.FirstDisplayedScrollingRowIndex = cnt - 14
                    End If
                    Me.ProgressBar1.Value = cnt
                    StatusLabel.Text = "Behandler: " & (cnt + 1).ToString & " av " & initialLinecnt.ToString
                    Me.Update()
                Next
                Me.ProgressBar1.Value = 0
                StatusLabel.Text = "Status: "
                Me.Update()
            End If
        Catch ex As Exception
            Tools.Log("!! MainForm::OppdaterMamutToolStripMenuItem_Click >> " & ex.Message)
        End Try
    End Sub

    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        ShowPage("pgProdImport")
    End Sub

    ''' <summary>
    ''' Returns the zero-based file field index of the first mapping combo whose trimmed text equals
    ''' the upper-cased name, for example cbpi3 gives 2. Combo texts are not upper-cased, so they
    ''' must already be in capitals to match. It returns -1 when no combo matches.
    ''' </summary>
    Private Function GetColIndex(ByVal name As String) As Integer
        Dim ret As Integer = -1
        If cbpi1.Text.Trim = name.Trim.ToUpper Then
            ret = 0
        ElseIf cbpi2.Text.Trim = name.Trim.ToUpper Then
            ret = 1
        ElseIf cbpi3.Text.Trim = name.Trim.ToUpper Then
            ret = 2
        ElseIf cbpi4.Text.Trim = name.Trim.ToUpper Then
            ret = 3
        ElseIf cbpi5.Text.Trim = name.Trim.ToUpper Then
            ret = 4
        ElseIf cbpi6.Text.Trim = name.Trim.ToUpper Then
            ret = 5
        ElseIf cbpi7.Text.Trim = name.Trim.ToUpper Then
            ret = 6
        ElseIf cbpi8.Text.Trim = name.Trim.ToUpper Then
            ret = 7
        ElseIf cbpi9.Text.Trim = name.Trim.ToUpper Then
            ret = 8
        ElseIf cbpi10.Text.Trim = name.Trim.ToUpper Then
            ret = 9
        ElseIf cbpi11.Text.Trim = name.Trim.ToUpper Then
            ret = 10
        ElseIf cbpi12.Text.Trim = name.Trim.ToUpper Then
            ret = 11
        ElseIf cbpi13.Text.Trim = name.Trim.ToUpper Then
            ret = 12
        ElseIf cbpi14.Text.Trim = name.Trim.ToUpper Then
            ret = 13
        End If
        Return ret
    End Function

    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        Try
            ' When checked, the file is read again through GetFileContentToUTF8 and re-split,
            ' replacing the lines loaded by the open-file step.
            If Me.cbAnsi.Checked Then
                Dim str As String = Tools.GetFileContentToUTF8(Me.ProductImportFileName)
                Me.ProductImportLines = str.Split(ControlChars.Cr)
            End If
            Dim ProductList As New ArrayList
            Dim MyFields As String()
            Dim lineCnt As Integer = 0
            For Each line In Me.ProductImportLines
                lineCnt += 1
                ' Lines are processed in file order, and lineCnt counts from 1.
                ShowMessage("Behandler linje: " & lineCnt.ToString & " / " & Me.ProductImportLines.Length)
                MyFields = line.Split(";")
                Try
                    Dim fPrNum As String = ""
                    Dim fEan As String = ""
                    Dim fDesc As String = ""
                    Dim fPrIn As String = ""
                    Dim fPrOut As String = ""
                    Dim fUnit As String = ""
                    Dim fUnitCnt As String = ""
                    Dim fGrp As String = ""
                    Dim fSubGrp As String = ""

                    ' The column indices come from the mapping combos. An unmapped name gives -1
                    ' and leaves its field empty.
                    Dim PrNum As Integer = GetColIndex("PRODUKTNUMMER")
                    Dim Ean As Integer = GetColIndex("EAN-KODE")
                    Dim Desc As Integer = GetColIndex("BESKRIVELSE")
                    Dim PrIn As Integer = GetColIndex("PRIS INN")
                    Dim PrOut As Integer = GetColIndex("PRIS UT")
                    Dim uUnit As Integer = GetColIndex("ENHET")
                    Dim uUnitCount As Integer = GetColIndex("ENHETSANTALL")
                    Dim Grp As Integer = GetColIndex("GRUPPE")
                    Dim SubGrp As Integer = GetColIndex("UNDERGRUPPE")
                    ' If a mapped index is past the end of a short line, the array access throws
                    ' and the empty Catch below skips that whole line.
                    If PrNum >= 0 Then
                        fPrNum = MyFields(PrNum).Trim
                    End If
                    If Ean >= 0 Then
                        fEan = MyFields(Ean).Trim
                    End If
                    If Desc >= 0 Then
                        fDesc = MyFields(Desc).Trim
                    End If
                    If PrIn >= 0 Then
                        fPrIn = MyFields(PrIn).Trim
                    End If
                    If PrOut >= 0 Then
                        fPrOut = MyFields(PrOut).Trim
                    End If
                    If uUnit >= 0 Then
                        fUnit = MyFields(uUnit).Trim
                    End If
                    If uUnitCount >= 0 Then
                        fUnitCnt = MyFields(uUnitCount).Trim
                    End If
                    If Grp >= 0 Then
                        fGrp = MyFields(Grp).Trim
                    End If
                    If SubGrp >= 0 Then
                        fSubGrp = MyFields(SubGrp).Trim
                    End If
                    ' The header line, which gave the mapping its labels, and lines without a
                    ' product number are skipped, including the empty text after a final line break.
                    If fPrNum <> "" And lineCnt > 1 Then
                        ' The user's decimal separator is swapped for "." before parsing, for
                        ' example "12,50" with "," set becomes "12.50". Unparsable or empty values
                        ' become -1.
                        Dim pPriceIn As Decimal = Tools.StrToDecDef(fPrIn.Trim.Replace(Me.txtPIDec.Text.Trim, "."), -1)
                        Dim pPriceOut As Decimal = Tools.StrToDecDef(fPrOut.Trim.Replace(Me.txtPIDec.Text.Trim, "."), -1)
                        Dim pCntUnit As Decimal = Tools.StrToDecDef(fUnitCnt.Trim.Replace(Me.txtPIDec.Text.Trim, "."), -1)
                        ProductList.Add(New ImportLine(fPrNum, fEan, fDesc, pPriceIn, pPriceOut, fUnit, pCntUnit, fGrp, fSubGrp))
                    End If

                Catch ex As Exception

                End Try


            Next
            ' The column order here is relied on elsewhere: group cells at 7 and 8, Valid at 9,
            ' the ImportLine at 10, and two group-id columns at 11 and 12.
            Dim dt As New DataTable("Telling")
            dt.Columns.Add("Produktnummer", GetType(String))
            dt.Columns.Add("EAN", GetType(String))
            dt.Columns.Add("Beskrivelse", GetType(String))
            dt.Columns.Add("Pris inn", GetType(Decimal))
            dt.Columns.Add("Pris ut", GetType(Decimal))
            dt.Columns.Add("Enhet", GetType(String))
            dt.Columns.Add("Enhetsantall", GetType(Decimal))
            dt.Columns.Add("Gruppe", GetType(String))
            dt.Columns.Add("Undergruppe", GetType(String))
            dt.Columns.Add("Valid", GetType(Integer))
            dt.Columns.Add("Line", GetType(ImportLine))
            dt.Columns.Add("GroupId", GetType(Integer))
            dt.Columns.Add("SubGroupId", GetType(Integer))
            ShowMessage("Data puttes i datasett")
            For Each pLine As ImportLine In ProductList
                Dim dr As DataRow = dt.NewRow
                dr(0) = pLine.ProductNumber
                dr(1) = pLine.Ean
                dr(2) = pLine.Description
                dr(3) = pLine.PriceIn
                dr(4) = pLine.PriceOut
                dr(5) = pLine.Unit
                dr(6) = pLine.UnitCount
                dr(7) = pLine.Group
                dr(8) = pLine.SubGroup
                dr(9) = pLine.Valid
                ' Storing the ImportLine itself in the row lets the update loop pass the same
                ' object, including ids set by SetGroup.
                dr(10) = pLine
                dr(11) = 0
                dr(12) = 0
                dt.Rows.Add(dr)
            Next
            Me.ImportLines.DataSource = dt
            Me.ImportLines.Update()
            ' The Valid, Line and group-id columns hold data for the loops only and are hidden
            ' from the user.
            Me.ImportLines.Columns(9).Visible = False
            Me.ImportLines.Columns(10).Visible = False
            Me.ImportLines.Columns(11).Visible = False
            Me.ImportLines.Columns(12).Visible = False
            Me.ImportLines.Update()
            Dim LineCount As Integer = Me.ImportLines.RowCount
            txtImportCount.Text = LineCount.ToString
            ShowPage("pgProdImport")

        Catch ex As Exception
            ' Any failure is logged, and the import page is still shown with whatever the grid
            ' held before.
            Tools.ExceptToLog(ex, "MainForm", "ProductImportMapping", "")
            ShowPage("pgProdImport")
        End Try
    End Sub

    Private Sub cbpi11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbpi11.SelectedIndexChanged

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ShowPage("pgProdImport")
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click

    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Try
            ' Same picker logic as the offer folder, but it falls back to the default warehouse
            ' path.
            If IO.Directory.Exists(txtHtPathWarehouse.Text) Then
                FBD.SelectedPath = txtHtPathWarehouse.Text
            Else
                FBD.SelectedPath = Tools.HtPath
            End If
            If FBD.ShowDialog() = DialogResult.OK Then
                If IO.Directory.Exists(FBD.SelectedPath) Then
                    Dim s As String = FBD.SelectedPath
                    s = Tools.FixPath(s)
                    txtHtPathWarehouse.Text = s
                End If
            End If

        Catch ex As Exception
            Tools.ExceptToLog(ex, "MainForm", "select Warehouse Folder", "")
        End Try
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ShowPage("pgConfig2")
    End Sub

    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        ' Same save, reload and validate sequence as the other settings button.
        SaveSettings()
        LoadSettings()
        Me.ValidateSetup()
        ShowPage("pgAbout")
    End Sub

    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        ' Clears the count's validated flag before a new count page is set up.
        CountValidated = False
        Dim ds As DataSet = _Mamut.GetWarehouseList
        ' The DataSource is cleared before Items.Clear because WinForms does not allow changing
        ' Items while a list control is bound.
        WareHouseListSelect.DataSource = Nothing
        WareHouseListSelect.Items.Clear()
        ' With no warehouses the list stays empty and unbound.
        If ds.Tables(0).Rows.Count > 0 Then
            WareHouseListSelect.DataSource = ds.Tables(0)
            WareHouseListSelect.DisplayMember = "warehouse"
            WareHouseListSelect.ValueMember = "warehouseid"
        End If
        ' Always selects the first save option, so SaveCountCombo must contain at least one item.
        Me.SaveCountCombo.SelectedIndex = 0
        txtCountLineCount.Focus()
        ShowPage("pgHTCount")
    End Sub
End Class
