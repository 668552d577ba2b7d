' Imports count files into a stock-count grid, checks each line against the selected warehouse,
' writes accepted counts back as stock levels, and saves the grid as a count file or a report.
' Button42 reads semicolon files, merges lines per product and binds a DataTable to CountGLines.
' Button41 marks rows valid or not and sets the shared CountValidated flag, which Button40
' requires before it updates stock. Changing the warehouse or the accumulate checkbox clears that
' flag, so the rows must be checked again. The save handlers write the same
' "T;location;product;count" layout that Button42 reads back through fields 1 to 3.
Imports System.Windows.Forms
Imports System.Data
Imports System.Drawing


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        Try
            ' The grid is unbound before the dialog opens, so it stays empty if the user cancels
            ' or picks no files.
            CountGLines.DataSource = Nothing
            CountGLines.Update()

            Dim Temp As String

            Dim LinesArray As String()
            Dim Data As String()

            Dim lines As New ArrayList

            Dim myStream As String
            Dim openFileDialog1 As New OpenFileDialog


            ' Multiselect lets several count files be merged into one grid in a single import.
            openFileDialog1.InitialDirectory = HtPathTelling
            openFileDialog1.Filter = "Alle Filer (*.*)|*.*|Lagrede filer (*.inp)|*.inp"
            openFileDialog1.FilterIndex = 1
            openFileDialog1.Multiselect = True

            openFileDialog1.ShowDialog()


            If openFileDialog1.FileNames.Length > 0 Then

                Temp = ""
                ' A CR after each file keeps its last line apart from the next file's first.
                For Each myStream In openFileDialog1.FileNames
                    Temp &= GetFileContent(myStream) & ControlChars.Cr
                Next

                ' Pieces from files with CRLF endings start with the leftover LF, which the next
                ' steps strip before splitting into fields.
                LinesArray = Temp.Split(ControlChars.Cr)

                'For each row in file
                For Each Temp In LinesArray

                    Temp = Temp.Replace(ControlChars.Cr, "")
                    Temp = Temp.Replace(ControlChars.Lf, "").Trim()

                    'Split row data by ; (;)
                    Data = Temp.Split(";"c)

                    ' Field 0 is skipped and lines with fewer than four fields are dropped. For
                    ' example, "T;A1;100;2" becomes location A1, product 100, count 2.
                    If Data.Length >= 4 Then
                        Dim LinePartLocation As String = Data(1).Trim
                        Dim LinePartProductNumber As String = Data(2).Trim
                        ' Count text goes through StrToDecDef with 0D passed as the default value.
                        Dim LinePartCount As Decimal = StrToDecDef(Data(3).Trim, 0D)
                        'Generates a count line object
                        lines.Add(New HTCountLine(LinePartLocation, LinePartProductNumber, LinePartCount))
                    End If
                Next


                ' The merge below only joins neighbouring lines, so it relies on this sort placing
                ' equal product numbers next to each other.
                lines.Sort()
                Dim prevNumber As String = ""
                Dim prevLocation As String = ""
                Dim prevCount As Decimal

                Dim linescomposed As New ArrayList()

                For Each row As HTCountLine In lines
                    ' When the product number changes, the finished group is written out. Counts
                    ' add up per product, and the group keeps the location of its last line. For
                    ' example, A1/100/2 followed by A2/100/3 gives one line for product 100 with
                    ' count 5 and location A2.
                    If (prevNumber <> "" And prevNumber <> row.ProductNumber) Then
                        linescomposed.Add(New HTCountLine(prevLocation, prevNumber, prevCount))
                        prevCount = 0D
                    End If
                    prevNumber = row.ProductNumber
                    prevLocation = row.Location
                    prevCount += row.Count
                Next
                ' The last group never meets a change of product number inside the loop, so it is
                ' added here.
                linescomposed.Add(New HTCountLine(prevLocation, prevNumber, prevCount))

                Dim t As New DataTable("Telling")

                ' Column positions matter: later code reads cells by index, with 1 as product
                ' number, 2 as description, 3 as location, 4 as stock on hand, 5 as new count, 6
                ' as difference, 7 as status and 8 as location id.
                t.Columns.Add("Produktid", GetType(System.Int32))
                t.Columns.Add("Produktnummer", GetType(System.String))
                t.Columns.Add("Beskrivelse", GetType(System.String))
                t.Columns.Add("Lokasjon", GetType(System.String))
                t.Columns.Add("På Lager", GetType(System.Decimal))
                t.Columns.Add("Nytt Antall", GetType(System.Decimal))
                t.Columns.Add("Avvik", GetType(System.Decimal))
                t.Columns.Add("Valid", GetType(System.Int32))
                t.Columns.Add("Lokid", GetType(System.Int32))

                For Each row As HTCountLine In linescomposed

                    Dim rw As DataRow = t.NewRow

                    ' A line is kept only when CompleteProductInfoOnDataSet returns True for its
                    ' product number. Otherwise it is silently left out of the grid.
                    If _Mamut.CompleteProductInfoOnDataSet(row.ProductNumber, rw) Then
                        rw.Item(3) = row.Location.Trim
                        ' Placeholders are given as text and converted to each column's numeric
                        ' type on assignment. Status 0 means the row has not been checked yet.
                        rw.Item(4) = "0"
                        rw.Item(5) = (row.Count).ToString
                        rw.Item(6) = "0"
                        rw.Item(7) = "0"
                        rw.Item(8) = "0"
                        t.Rows.Add(rw)
                    End If
                Next

                CountGLines.DataSource = t
                CountGLines.Update()
                ' The id, status and location-id columns stay in the table for the other handlers
                ' but are hidden from the user.
                CountGLines.Columns(0).Visible = False
                CountGLines.Columns(7).Visible = False
                CountGLines.Columns(8).Visible = False
                CountGLines.Update()
                ' RowCount minus one matches the rows the other handlers process, since all their
                ' loops stop before the grid's last row.
                Dim MaxRowNum As Integer = CountGLines.RowCount - 1
                txtCountLineCount.Text = MaxRowNum.ToString


            End If

        Catch ex As Exception
            ExceptToLog(ex, "MainForm", "ÅpneTelleFiler", "")
        End Try
    End Sub

    Private Sub WareHouseListSelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WareHouseListSelect.SelectedIndexChanged
        ' Any warehouse change makes earlier validation results invalid for the stock update.
        CountValidated = False
    End Sub

    Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click
        Try
            Dim y As Integer
            Dim antlines As Integer
            Dim iter As Integer

            ' The loop runs to RowCount - 2, so the grid's last row is never validated.
            antlines = CountGLines.RowCount
            iter = CountGLines.RowCount

            ProgressBar2.Maximum = CountGLines.RowCount
            CountGLines.FirstDisplayedScrollingRowIndex = 0

            For y = 0 To antlines - 2
                Dim RowData As DataGridViewRow
                RowData = CountGLines.Rows(y)
                ' ValidateCountProductRow receives the grid row, the selected warehouse id and the
                ' accumulate setting. A row is green only if it returns True and the status cell
                ' holds "1". Every other outcome gets the orange colour.
                If _Mamut.ValidateCountProductRow(RowData, CInt(WareHouseListSelect.SelectedValue), cbAccumulate.Checked) Then
                    If CountGLines.Rows(y).Cells(7).Value.ToString = "1" Then
                        CountGLines.Rows(y).DefaultCellStyle.BackColor = Color.PaleGreen
                        CountGLines.Rows(y).DefaultCellStyle.ForeColor = Color.Black
                        CountGLines.Update()
                    Else
                        CountGLines.Rows(y).DefaultCellStyle.BackColor = ColorTranslator.FromHtml("#fdd197")
                        CountGLines.Rows(y).DefaultCellStyle.ForeColor = Color.Black
                        CountGLines.Update()
                    End If
                Else
                    CountGLines.Rows(y).DefaultCellStyle.BackColor = ColorTranslator.FromHtml("#fdd197")
                    CountGLines.Rows(y).DefaultCellStyle.ForeColor = Color.Black
                    CountGLines.Update()
                End If
                ' After row 14, the view scrolls so the current row stays 14 rows below the top
                ' and the user can follow progress.
                If y > 14 Then
                    CountGLines.FirstDisplayedScrollingRowIndex = y - 14
                End If
                ProgressBar2.Value = y
                StatusLabel2.Text = "Behandler: " & (y + 1).ToString & " av " & iter.ToString

                ' Repainting the form on each row keeps the progress bar and status text visible,
                ' because this loop runs on the UI thread.
                Me.Update()
            Next
            ProgressBar2.Value = 0
            StatusLabel2.Text = "Status: "
            Me.Update()
            ' The flag is set only after every row has been processed; an exception before this
            ' point leaves it as it was.
            CountValidated = True
        Catch ex As Exception
            ExceptToLog(ex, "MainForm", "ValidateCount", "")
        End Try
    End Sub

    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        Try
            Dim y As Integer
            Dim remresult As String = ""
            Dim antlines As Integer
            Dim iter As Integer

            ' Stock is written only after a validation pass that no warehouse or accumulate change
            ' has cleared.
            If CountValidated = True Then
                If MessageBox.Show("Er du sikker på at du vil oppdatere lagerstatus for validerte linjer?", "Bekreft", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                    antlines = CountGLines.RowCount
                    iter = CountGLines.RowCount

                    ProgressBar2.Maximum = CountGLines.RowCount
                    CountGLines.FirstDisplayedScrollingRowIndex = 0

                    For y = 0 To antlines - 2
                        Dim RowData As DataGridViewRow
                        RowData = CountGLines.Rows(y)
                        ' Only rows with status "1" from validation are written, and rows marked 0
                        ' or 2 are skipped.
                        If RowData.Cells(7).Value.ToString = "1" Then
                            Try
                                ' The product object is late bound as Object, so Get and setstock
                                ' are resolved at run time.
                                Dim t As Object

                                t = _Mamut.Instance.createproductobject

                                ' If Get returns 0 for the product number, the row is left
                                ' unchanged with status 1 and keeps its colour.
                                If t.[Get](RowData.Cells(1).Value.ToString.Trim) <> 0 Then
                                    ' The new count comes from column 5 and the location id from
                                    ' column 8, with 0 used if either text does not parse. A
                                    ' non-zero result sets status 2, marking the row for removal
                                    ' below.
                                    If t.setstock(WareHouseListSelect.SelectedValue, StrToDecDef(RowData.Cells(5).Value.ToString, 0D), -1, -1, StrToIntDef(RowData.Cells(8).Value.ToString, 0)) <> 0 Then
                                        CountGLines.Rows(y).Cells(7).Value = 2
                                        CountGLines.Rows(y).DefaultCellStyle.BackColor = ColorTranslator.FromHtml("#FFFFFF")
                                        CountGLines.Rows(y).DefaultCellStyle.ForeColor = Color.Black
                                        CountGLines.Update()
                                    Else
                                        ' On failure the status stays 1 and the row turns red, so
                                        ' a later run can try it again.
                                        CountGLines.Rows(y).Cells(7).Value = 1
                                        CountGLines.Rows(y).DefaultCellStyle.BackColor = Color.Red
                                        CountGLines.Rows(y).DefaultCellStyle.ForeColor = Color.White
                                        CountGLines.Update()
                                    End If
                                End If
                            Catch ex As Exception
                                CountGLines.Rows(y).Cells(7).Value = 1
                                CountGLines.Rows(y).DefaultCellStyle.BackColor = Color.Red
                                CountGLines.Rows(y).DefaultCellStyle.ForeColor = Color.White
                                CountGLines.Update()
                                ExceptToLog(ex, "MainForm", "ProductCoutnUpdate", "")
                            End Try


                        End If
                        ProgressBar2.Value = y
                    Next
                    ProgressBar2.Value = ProgressBar2.Maximum


                    ' Rows are removed from the end backwards, so deleting one does not shift the
                    ' indices of rows still to be visited.
                    For i As Integer = CountGLines.RowCount - 1 To 0 Step -1
                        Dim RowData As DataGridViewRow
                        RowData = CountGLines.Rows(i)

                        If RowData.Cells(7).Value = 2 Then
                            ' The header is written only once at least one row was updated, so an
                            ' empty run produces no text.
                            If remresult = "" Then
                                remresult = "T;Lokasjon;Produkt;På Lager;Beskrivelse;Nytt Antall;Avvik;" & vbNewLine
                            End If
                            remresult = remresult & "T;" & RowData.Cells(3).Value.ToString & ";" & RowData.Cells(1).Value.ToString & ";" & RowData.Cells(4).Value.ToString & ";" & RowData.Cells(2).Value.ToString & ";" & RowData.Cells(5).Value.ToString & ";" & RowData.Cells(6).Value.ToString & ";" & vbNewLine
                            ' Deleting through the bound DataRowView removes the row from the
                            ' DataTable, and the grid updates from it.
                            CType(RowData.DataBoundItem, DataRowView).Delete()
                        End If
                        ProgressBar2.Value = i
                    Next 'End for all lines


                    If remresult.Trim <> "" Then
                        ' Updated rows are saved to a new timestamped file under BakPath and then
                        ' leave the grid.
                        SetFileContent(BakPath & "Telling_" & DateTimeStampFile() & ".csv", remresult)
                    End If

                    ProgressBar2.Value = 0
                    ' The flag is cleared after an update, so another update needs a new
                    ' validation pass.
                    CountValidated = False
                End If
            Else
                MessageBox.Show("Dataene er ikke validert siden lager har blitt endret")
            End If

        Catch ex As Exception
            ExceptToLog(ex, "MainForm", "UpdateCount", "")
        End Try
    End Sub

    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        Try
            Dim saveFileDialog1 As New SaveFileDialog

            saveFileDialog1.InitialDirectory = HtPathTelling
            saveFileDialog1.Filter = "Tellefiler (*.inp)|*.inp"
            saveFileDialog1.FilterIndex = 1

            saveFileDialog1.ShowDialog()

            ' An empty FileName means the dialog was cancelled.
            If saveFileDialog1.FileName.CompareTo("") <> 0 Then

                Dim result As String = ""
                Dim antlines As Integer
                Dim i As Integer


                antlines = CountGLines.RowCount

                For i = 0 To antlines - 2
                    Dim RowData As DataGridViewRow
                    RowData = CountGLines.Rows(i)
                    ' Each line gets field 0 "T", then location, product number and new count,
                    ' with empty trailing fields. Button42 reads fields 1 to 3 back, so a saved
                    ' file can be imported again.
                    result = result & "T;" & RowData.Cells(3).Value.ToString & ";" & RowData.Cells(1).Value.ToString & ";" & RowData.Cells(5).Value.ToString & ";;;" & vbNewLine
                Next 'End for all lines

                SetFileContent(saveFileDialog1.FileName, result)

            End If
        Catch ex As Exception
            ExceptToLog(ex, "MainForm", "SaveCount", "")
        End Try
    End Sub

    Private Sub SaveCountCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCountCombo.SelectedIndexChanged
        Dim choice As Integer = SaveCountCombo.SelectedIndex

        ' Index 0 does nothing, which also covers the event raised when the handler resets the
        ' selection to 0.
        If choice > 0 Then
            Dim i As Integer

            Select Case choice
                ' Option 1 writes the same re-importable count file as Button43.
                Case 1
                    Try
                        Dim saveFileDialog1 As New SaveFileDialog

                        saveFileDialog1.InitialDirectory = HtPathTelling
                        saveFileDialog1.Filter = "Tellefiler (*.inp)|*.inp"
                        saveFileDialog1.FilterIndex = 1

                        saveFileDialog1.ShowDialog()

                        If saveFileDialog1.FileName.CompareTo("") <> 0 Then

                            Dim result As String = ""
                            Dim antlines As Integer

                            antlines = CountGLines.RowCount

                            For i = 0 To antlines - 2
                                Dim RowData As DataGridViewRow
                                RowData = CountGLines.Rows(i)
                                result = result & "T;" & RowData.Cells(3).Value.ToString & ";" & RowData.Cells(1).Value.ToString & ";" & RowData.Cells(5).Value.ToString & ";;;" & vbNewLine
                            Next 'End for all lines

                            SetFileContent(saveFileDialog1.FileName, result)

                        End If
                    Catch ex As Exception
                        ExceptToLog(ex, "MainForm", "SaveCountFile", "")
                    End Try
                ' Option 2 writes a report with the same header and column order as the backup
                ' file made by the stock update, including stock on hand, description and
                ' difference.
                Case 2
                    Try
                        Dim saveFileDialog1 As New SaveFileDialog

                        saveFileDialog1.InitialDirectory = BakPath
                        saveFileDialog1.Filter = "Rapport (*.csv)|*.csv"
                        saveFileDialog1.FilterIndex = 1

                        saveFileDialog1.ShowDialog()

                        If saveFileDialog1.FileName.CompareTo("") <> 0 Then

                            Dim result As String = ""
                            Dim antlines As Integer

                            antlines = CountGLines.RowCount

                            result = "T;Lokasjon;Produkt;På Lager;Beskrivelse;Nytt Antall;Avvik;" & vbNewLine

                            For i = 0 To antlines - 2
                                Dim RowData As DataGridViewRow
                                RowData = CountGLines.Rows(i)
                                result = result & "T;" & RowData.Cells(3).Value.ToString & ";" & RowData.Cells(1).Value.ToString & ";" & RowData.Cells(4).Value.ToString & ";" & RowData.Cells(2).Value.ToString & ";" & RowData.Cells(5).Value.ToString & ";" & RowData.Cells(6).Value.ToString & ";" & vbNewLine
                            Next 'End for all lines

                            SetFileContent(saveFileDialog1.FileName, result)

                        End If
                    Catch ex As Exception
                        ExceptToLog(ex, "MainForm", "SaveCountReport", "")
                    End Try
            End Select

            ' Resetting to index 0 lets the same option be picked again and makes the combo read
            ' as a command list, not a setting.
            SaveCountCombo.SelectedIndex = 0
            txtCountLineCount.Focus()
        End If
    End Sub

    Private Sub cbAccumulate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAccumulate.Click
        ' The click handler and the CheckStateChanged handler both clear the flag, so toggling
        ' accumulate always forces a new validation.
        CountValidated = False
    End Sub

    Private Sub cbAccumulate_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAccumulate.CheckStateChanged
        CountValidated = False
    End Sub
End Class
