' Wraps a late-bound COM accounting API so the rest of the program can run SQL lookups against its
' database and create contacts. The constructor builds the API object and its connection-info
' object, then calls the parameterless Connect, which reads the server, instance and database
' names from SyneVia.ini. Every query method follows the same path: build a SQL string, call
' executequery to get an ADO Recordset, copy it into a DataSet with RecordsetAdapter, then read
' the first row. Most query methods return an empty value (0, "" or an empty DataSet) when
' Connected is False or the query throws, so callers cannot tell "not found" from "not connected".
Imports System.Data
Imports System.Data.OleDb
Imports ADODB

Public Class Mamut

    ''' <summary>
    ''' Connection parameters of the last attempt. Both Connect overloads compare new values against
    ''' these to decide whether a reconnect is needed, and they keep their values after a failed
    ''' attempt.
    ''' </summary>
    Private _Server As String = ""
    Private _Instance As String = ""
    Private _SysBase As String = ""
    Private _CliBase As String = ""

    ''' <summary>
    ''' True only after OpenConnection returned a positive result. Most query methods skip their
    ''' query and return their default when this is False.
    ''' </summary>
    Public Connected As Boolean = False
    ''' <summary>
    ''' Declared as Object, so every call on Instance and Connection is resolved at run time and a
    ''' misspelt member only fails when it is reached.
    ''' </summary>
    Public Instance As Object = Nothing
    Public Connection As Object = Nothing

    ''' <summary>
    ''' Both the constructor and the parameterless Connect read this, so an edited ini file is
    ''' noticed on the next Connect call without restarting.
    ''' </summary>
    Private ini As IniReader = Nothing


    ''' <summary>
    ''' If CreateObject fails, the exception is only logged: Instance or Connection may stay Nothing
    ''' and Connected stays False, so the query methods return defaults while ExecuteCommand and
    ''' CreateContact will throw.
    ''' </summary>
    Public Sub New()
        Try
            ini = New IniReader(RootPath & "SyneVia.ini")

            Instance = CreateObject("gbaapi.gba")
            ' Set before the first OpenConnection or executequery call, so the setting is already
            ' in place for every call made through Instance.
            Instance.Raiseexceptiononerror = True
            Connection = CreateObject("gbaapi.ConnectInfo")

            Connected = False

            ' Its Boolean result is discarded here; callers check the Connected field instead.
            Connect()
        Catch ex As Exception
            Log("!! Mamut::New >> " & ex.Message)
        End Try
    End Sub

#Region " Connect "

    ' Ansluter mot senaste databas
    Public Function Connect()

        ' Becomes True only when this call itself opened a new connection. If the ini values match
        ' the cached ones and Connected is already True, the call does nothing and returns False
        ' even though the connection is usable.
        Dim connect_external As Boolean = False

        Try

            ' A reconnect happens if any of the four ini values differs from the cached field or
            ' the last attempt failed. INSTANCE falls back to a fixed default when the key is
            ' absent, while the other three keys fall back to empty strings.
            If ini.ReadString("MAMUT", "SERVER", "") <> Me._Server Or ini.ReadString("MAMUT", "INSTANCE", "MAMUT") <> Me._Instance Or ini.ReadString("MAMUT", "SYSTEMBASE", "") <> Me._SysBase _
                Or ini.ReadString("MAMUT", "CLIENTBASE", "") <> Me._CliBase Or Me.Connected = False Then

                ' Cleared before the attempt, as in the other overload, so that a failed attempt
                ' is retried.
                Me.Connected = False
                Me._Server = ini.ReadString("MAMUT", "SERVER", "")
                Me._Instance = ini.ReadString("MAMUT", "INSTANCE", "MAMUT")
                Me._SysBase = ini.ReadString("MAMUT", "SYSTEMBASE", "")
                Me._CliBase = ini.ReadString("MAMUT", "CLIENTBASE", "")

                ' The four cached values are pushed into the ConnectInfo object, which
                ' OpenConnection then receives as its only argument.
                Connection.SetConnectBasicInfo(Me._Server, Me._Instance, Me._SysBase, Me._CliBase)

                ' A positive result means success. Zero and negative values are failure codes,
                ' handled in the Else branch.
                Dim result As Integer = Instance.OpenConnection(Connection)

                If result > 0 Then

                    Me.Connected = True
                    connect_external = True

                    Log("# Mamut::Connect >> Connected to " & Me._Server & "/" & Me._Instance & "/" & Me._SysBase & "/" & Me._CliBase & "/")

                Else

                    ' Only 0 and -100 to -105 get a specific message. Any other non-positive code
                    ' gets no line from this Select, only the generic failure line below.
                    Select Case result
                        Case 0
                            Log("!! Mamut::Connect Failed (0) Undefined")
                        Case -100
                            Log("!! Mamut::Connect Failed (-100) Unathenticated")
                        Case -101
                            Log("!! Mamut::Connect Failed (-101) SQL Server Not Found")
                        Case -102
                            Log("!! Mamut::Connect Failed (-102) Invalid Database Version")
                        Case -103
                            Log("!! Mamut::Connect Failed (-103) Error Opening Company Database")
                        Case -104
                            Log("!! Mamut::Connect Failed (-104) Database Not Upgraded")
                        Case -105
                            Log("!! Mamut::Connect Failed (-105) The Database is Currently in Upgrade")
                    End Select

                    Me.Connected = False
                    Log("!! Mamut::Connect > Could not connect to Mammut: " & Me._Server & ", " & Me._Instance & ", " & Me._SysBase & ", " & Me._CliBase)

                End If

            End If

        Catch ex As Exception
            Log("!! Mamut::Connect >> " & ex.Message & " " & Me._Server & "/" & Me._Instance & "/" & Me._SysBase & "/" & Me._CliBase & "/")
        End Try

        ' An exception from ini reading, SetConnectBasicInfo or OpenConnection is only logged. The
        ' cached fields may already hold the new values while Connected stays False, so the next
        ' call retries.
        Return connect_external

    End Function

    ''' <summary>
    ''' Same decision and logging as the parameterless overload, but the parameters come from the
    ''' caller instead of the ini file. A later parameterless Connect will therefore see different
    ''' values and switch back to the ini settings.
    ''' </summary>
    Public Function Connect(ByVal server As String, ByVal instanse As String, ByVal sysbase As String, ByVal clibase As String)

        Dim connect_external As Boolean = False

        Try

            ' Example: calling this with the same four values while Connected is True skips the
            ' whole block and returns False without touching the connection.
            If server <> Me._Server Or instanse <> Me._Instance Or sysbase <> Me._SysBase Or clibase <> Me._CliBase Or Me.Connected = False Then

                Me.Connected = False

                Me._Server = server
                Me._Instance = instanse
                Me._SysBase = sysbase
                Me._CliBase = clibase

                Connection.SetConnectBasicInfo(Me._Server, Me._Instance, Me._SysBase, Me._CliBase)

                Dim result As Integer = Instance.OpenConnection(Connection)

                If result > 0 Then

                    Me.Connected = True
                    connect_external = True

                    Log("# Mamut::Connect >> Connected to " & Me._Server & "/" & Me._Instance & "/" & Me._SysBase & "/" & Me._CliBase & "/")

                Else

                    Select Case result
                        Case 0
                            Log("!! Mamut::Connect Failed (0) Undefined")
                        Case -100
                            Log("!! Mamut::Connect Failed (-100) Unathenticated")
                        Case -101
                            Log("!! Mamut::Connect Failed (-101) SQL Server Not Found")
                        Case -102
                            Log("!! Mamut::Connect Failed (-102) Invalid Database Version")
                        Case -103
                            Log("!! Mamut::Connect Failed (-103) Error Opening Company Database")
                        Case -104
                            Log("!! Mamut::Connect Failed (-104) Database Not Upgraded")
                        Case -105
                            Log("!! Mamut::Connect Failed (-105) The Database is Currently in Upgrade")
                    End Select

                    Me.Connected = False
                    Log("!! Mamut::Connect > Could not connect to Mammut: " & Me._Server & ", " & Me._Instance & ", " & Me._SysBase & ", " & Me._CliBase)

                End If

            End If

        Catch ex As Exception
            Log("!! Mamut::Connect >> " & ex.Message & " " & Me._Server & "/" & Me._Instance & "/" & Me._SysBase & "/" & Me._CliBase & "/")
        End Try

        Return connect_external

    End Function

#End Region


#Region " ExecSql "

    ''' <summary>
    ''' Runs arbitrary SQL and returns the result as a table named by Named inside a new DataSet.
    ''' </summary>
    Public Function ExecSql(ByVal sql As String, ByVal Named As String) As DataSet

        Dim mamutData As New DataSet

        If Me.Connected = True Then

            Try

                Dim rs As ADODB.Recordset
                Dim da As New RecordsetAdapter

                ' Every query in this class passes the same output path, format string and
                ' trailing 1, except GetMamutCustomerNumber, which uses its own file name.
                rs = Instance.executequery(sql, RootPath & "mamutout.xls", "ADORS", 1)

                ' RecordsetAdapter.Fill copies the ADO Recordset into a table of the
                ' DataSet.
                da.Fill(mamutData, rs, Named)

            Catch ex As Exception
                Log("!! #Exception:Mamut:ExecSql >> " & ex.Message)
            End Try

        End If

        ' When not connected or after an exception, the DataSet has no tables, so callers must
        ' check Tables.Count before reading Tables(0).
        Return mamutData

    End Function

#End Region

    ''' <summary>
    ''' Has no Connected check and no Try, so an API error reaches the caller as an exception. The
    ''' True result only means executecommand returned without throwing.
    ''' </summary>
    Public Function ExecuteCommand(ByVal sql As String) As Boolean
        Instance.executecommand(sql)
        Return True
    End Function

#Region " Get Customer Number From Mamut "

    ''' <summary>
    ''' Returns the VALUE column of the first g_system row whose descr matches the literal below, or
    ''' "" when no row matches, the class is not connected or the query fails.
    ''' </summary>
    Public Function GetMamutCustomerNumber() As String

        Dim customer_number As String = ""

        Dim sql As String = "SELECT * FROM g_system WHERE descr = 'GBA Versjonsnummer'"

        If Me.Connected = True Then

            Try

                Dim rs As New ADODB.Recordset
                Dim da As New RecordsetAdapter
                Dim ds As New DataSet

                rs = Instance.executequery(sql, RootPath & "customernumber.xls", "ADORS", 1)

                da.Fill(ds, rs, "LICENCE")

                ' Tables(0) is the table Fill created under the name LICENCE. If Fill created no
                ' table, the index throws inside the Try and the method returns "".
                If ds.Tables(0).Rows.Count > 0 Then
                    Dim dr As DataRow = ds.Tables(0).Rows(0)
                    customer_number = dr("VALUE").ToString
                End If

            Catch ex As Exception
                Log("!! #Exception:Mamut:GetMamutCustomerNumber: (GetContactByCustomerNumber)" & ex.Message)
            End Try

        End If

        Return customer_number

    End Function

#End Region

#Region " FindContactIdByName "

    ''' <summary>
    ''' Exact, case-insensitive name match limited to rows with cont = 'True'. Returns the contid of
    ''' the first matching row, or 0 when none matches, when not connected or on error.
    ''' </summary>
    Public Function FindContactIdByName(ByVal Name As String) As Integer
        Dim result As New DataSet
        Dim contid As Integer = 0

        ' Both sides are upper-cased, and each apostrophe is doubled so the value stays a single
        ' SQL string literal. For example, the input "Ab'c" becomes 'AB''C'.
        Dim sql As String = "SELECT contid FROM g_contac WHERE cont = 'True' AND upper(name) = '" & Replace(Name.ToUpper, "'", "''") & "'"

        If Me.Connected Then

            Try

                Dim rs As ADODB.Recordset
                Dim da As New RecordsetAdapter

                rs = Instance.executequery(sql, RootPath & "mamutout.xls", "ADORS", 1)

                da.Fill(result, rs, "CONTACTS")

                ' With several contacts of the same name, the first row the database returns wins.
                ' The query has no ORDER BY, so which row comes first is not fixed.
                If result.Tables(0).Rows.Count > 0 Then
                    Dim dr As DataRow = result.Tables(0).Rows(0)
                    contid = Convert.ToInt32(dr("CONTID"))
                End If

            Catch ex As Exception
                Log("!! #Exception:Mamut:FindContactIdByName >> " & ex.Message)
            End Try

        End If

        Return contid

    End Function


    ''' <summary>
    ''' The number is matched against CUSTID, upper-cased. 0 means not found.
    ''' </summary>
    Public Function FindContactIdByNumber(ByVal Number As String) As Integer
        Dim result As New DataSet
        Dim contid As Integer = 0

        Dim sql As String = "SELECT contid FROM g_contac WHERE cont = 'True' AND CUSTID = '" & Replace(Number.ToUpper, "'", "''") & "'"

        If Me.Connected Then

            Try

                Dim rs As ADODB.Recordset
                Dim da As New RecordsetAdapter

                rs = Instance.executequery(sql, RootPath & "mamutout.xls", "ADORS", 1)

                da.Fill(result, rs, "CONTACTS")

                If result.Tables(0).Rows.Count > 0 Then
                    Dim dr As DataRow = result.Tables(0).Rows(0)
                    ' StrToIntDef is given 0 as its default, so the 0 that means "not found" also
                    ' covers a CONTID value it cannot convert.
                    contid = StrToIntDef(dr("CONTID").ToString, 0)
                End If

            Catch ex As Exception
                Log("!! #Exception:Mamut:FindContactIdByName >> " & ex.Message)
            End Try

        End If

        Return contid

    End Function

    ''' <summary>
    ''' pid is written only when a row is found. Otherwise it keeps whatever value the caller passed
    ''' in, so callers should rely on the returned contid being 0.
    ''' </summary>
    Public Function FindContactIdByProject(ByVal Number As String, ByRef pid As Integer) As Integer
        Dim result As New DataSet
        Dim contid As Integer = 0
        ' Prefix match on the project task name. For example, Number "ab12" produces LIKE 'AB12%',
        ' which matches every task name starting with AB12, and only the first result row is used.
        Dim sql As String = "SELECT pl.contid,pl.projid FROM g_projlnk pl LEFT OUTER JOIN g_proj p ON p.projid = pl.projid WHERE p.task_name LIKE '" & Replace(Number.ToUpper, "'", "''") & "%'"


        If Me.Connected Then

            Try
                Log("FindContactIdByProject SQL = " & sql)
                Dim rs As ADODB.Recordset
                Dim da As New RecordsetAdapter

                rs = Instance.executequery(sql, RootPath & "mamutout.xls", "ADORS", 1)

                da.Fill(result, rs, "CONTACTS")

                If result.Tables(0).Rows.Count > 0 Then
                    Dim dr As DataRow = result.Tables(0).Rows(0)
                    contid = StrToIntDef(dr("CONTID").ToString, 0)
                    ' Both ids come from the same first row, so the returned contid and pid always
                    ' belong to the same project link.
                    pid = StrToIntDef(dr("PROJID").ToString, 0)
                End If
                Log("FindContactIdByProject returns " & contid.ToString())

            Catch ex As Exception
                Log("!! #Exception:Mamut:FindContactIdByProject >> " & ex.Message)
            End Try

        End If

        Return contid

    End Function

    ''' <summary>
    ''' Looks up an order by ORDERID and returns its LINKID, or 0 when the order is not found, when
    ''' not connected or on error.
    ''' </summary>
    Public Function FindOrderIdByNumber(ByVal Number As String) As Integer
        Dim result As New DataSet
        Dim linkid As Integer = 0
        Dim sql As String = "SELECT LINKID FROM G_ORDER WHERE ORDERID = '" & Replace(Number.ToUpper, "'", "''") & "'"


        If Me.Connected Then

            Try
                Dim rs As ADODB.Recordset
                Dim da As New RecordsetAdapter

                rs = Instance.executequery(sql, RootPath & "mamutout.xls", "ADORS", 1)

                da.Fill(result, rs, "CONTACTS")

                If result.Tables(0).Rows.Count > 0 Then
                    Dim dr As DataRow = result.Tables(0).Rows(0)
                    linkid = StrToIntDef(dr("LINKID").ToString, 0)
                End If
            Catch ex As Exception
                Log("!! #Exception:Mamut:FindOrderIdByNumber >> " & ex.Message)
            End Try

        End If

        Return linkid

    End Function


    ''' <summary>
    ''' Substring search: the upper-cased name is wrapped in % on both sides. Every matching contact
    ''' is returned in a CONTACTS table with contid, custid and name, and the DataSet is empty when
    ''' not connected.
    ''' </summary>
    Public Function FindContactsByName(ByVal Name As String) As DataSet

        Dim result As New DataSet

        ' Unlike FindContactIdByName, this matches any name that contains the input, so an empty
        ' Name gives '%%' and matches every contact with cont = 'True'.
        Dim sql As String = "SELECT contid,custid,name FROM g_contac WHERE cont = 'True' AND upper(name) LIKE '%" & Replace(Name.ToUpper, "'", "''") & "%'"

        If Me.Connected Then

            Try

                Dim rs As ADODB.Recordset
                Dim da As New RecordsetAdapter

                rs = Instance.executequery(sql, RootPath & "mamutout.xls", "ADORS", 1)

                da.Fill(result, rs, "CONTACTS")

            Catch ex As Exception
                Log("!! #Exception:Mamut:FindContactsByName >> " & ex.Message)
            End Try

        End If

        Return result

    End Function

#End Region


    ''' <summary>
    ''' Returns the trimmed PRODID of the first product matching the input, or "" when none matches.
    ''' useserial receives that product's USESERIAL as an integer and is left untouched when nothing
    ''' is found.
    ''' </summary>
    Public Function FindProductByNumber(ByVal num As String, ByRef useserial As Integer) As String
        Dim result As DataSet = New DataSet()
        Dim ret As String = ""
        ' The trimmed input is compared against three columns at once, so a product number, an EAN
        ' code or a community product id all find the same product. The input is not upper-cased
        ' here.
        Dim sql As String = "SELECT PRODID,USESERIAL FROM G_PROD WHERE PRODID = '" & Replace(num.Trim(), "'", "''") & "' OR EANCODE = '" & Replace(num.Trim(), "'", "''") & "' OR COMMUNITYPRODID = '" & Replace(num.Trim(), "'", "''") & "'"
        If (Connected) Then
            Try

                Dim rs As ADODB.Recordset
                Dim da As New RecordsetAdapter

                rs = Instance.executequery(sql, RootPath & "mamutout.xls", "ADORS", 1)

                da.Fill(result, rs, "PRODUCT")

                ' If one input matches different products in different columns, only the first
                ' returned row is used.
                If result.Tables(0).Rows.Count > 0 Then
                    Dim dr As DataRow = result.Tables(0).Rows(0)
                    ret = MamutTrim(dr("PRODID").ToString)
                    useserial = StrToIntDef(MamutTrim(dr("USESERIAL").ToString), 0)
                End If
            Catch ex As Exception
                Log("!! #Exception:Mamut:FindContactIdByName >> " & ex.Message)
            End Try
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Same three-column match as FindProductByNumber, but returns the numeric PK_PRODID key
    ''' instead of PRODID, with 0 for not found.
    ''' </summary>
    Public Function FindPKProductByNumber(ByVal num As String) As Integer
        Dim result As DataSet = New DataSet()
        Dim ret As Integer = 0
        Dim sql As String = "SELECT PK_PRODID FROM G_PROD WHERE PRODID = '" & Replace(num.Trim(), "'", "''") & "' OR EANCODE = '" & Replace(num.Trim(), "'", "''") & "' OR COMMUNITYPRODID = '" & Replace(num.Trim(), "'", "''") & "'"
        If (Connected) Then
            Try

                Dim rs As ADODB.Recordset
                Dim da As New RecordsetAdapter

                rs = Instance.executequery(sql, RootPath & "mamutout.xls", "ADORS", 1)

                da.Fill(result, rs, "PRODUCT")

                If result.Tables(0).Rows.Count > 0 Then
                    Dim dr As DataRow = result.Tables(0).Rows(0)
                    ret = StrToIntDef(MamutTrim(dr("PK_PRODID").ToString), 0)
                End If
            Catch ex As Exception
                Log("!! #Exception:Mamut:FindPKProductByNumber >> " & ex.Message)
            End Try
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Lists all stores, with columns aliased to warehouseid and warehouse in a WAREHOUSE table.
    ''' The DataSet is empty when not connected or on error.
    ''' </summary>
    Public Function GetWarehouseList() As DataSet
        Dim result As New DataSet
        Dim sql As String = "SELECT PK_STOREID as warehouseid, DESCRIPTION as warehouse FROM G_STORE"

        If Me.Connected Then
            Try
                Dim rs As ADODB.Recordset
                Dim da As New RecordsetAdapter

                rs = Instance.executequery(sql, RootPath & "mamutout.xls", "ADORS", 1)

                da.Fill(result, rs, "WAREHOUSE")
            Catch ex As Exception
                Log("!! #Exception:Mamut:GetWarehouseList >> " & ex.Message)
            End Try

        End If

        Return result
    End Function


    ''' <summary>
    ''' Checks one stock-count grid row against the stored stock. It reads the product key from cell
    ''' 0 and the location name from cell 3, then writes stored stock to cell 4, the difference to
    ''' cell 6, a found flag to cell 7 and the location id to cell 8. Acc adds the stored stock to
    ''' the counted quantity in cell 5.
    ''' </summary>
    Public Function ValidateCountProductRow(ByRef Row As DataGridViewRow, ByVal StoreId As Integer, ByVal Acc As Boolean) As Boolean
        Dim result As Boolean = False
        Try

            If Me.Connected Then

                Dim da As RecordsetAdapter
                Dim ds As DataSet
                Dim sql As String
                Const tableName As String = "PRODUCT"
                Dim strloc As String
                Dim prodid As Integer


                ds = New DataSet
                ' A Nothing value in cell 0 or cell 3 makes ToString throw; the Catch then logs it
                ' and returns False with the row unchanged.
                prodid = StrToIntDef(Row.Cells(0).Value.ToString, 0)
                strloc = MamutTrim(Row.Cells(3).Value.ToString)

                Dim rs As ADODB.Recordset
                da = New RecordsetAdapter

                sql = "SELECT * FROM G_STORELINK WHERE FK_PRODUCT = '" & prodid.ToString & "' AND FK_STORE = '" & StoreId.ToString & "' AND LOCNAME='" & Replace(strloc, "'", "''") & "'"
                Log("VALIDATE PRODUCT COUNT SQL: " & sql)
                rs = Instance.executequery(sql, RootPath & "mamutout.xls", "ADORS", 1)

                da.Fill(ds, rs, tableName)

                ' Only the first G_STORELINK row for this product, store and location name is
                ' used.
                If ds.Tables(0).Rows.Count > 0 Then
                    result = True
                    Dim dr As DataRow
                    dr = ds.Tables(0).Rows(0)
                    Row.Cells(8).Value = StrToIntDef(dr("FK_LOCATION").ToString, 0)
                    Row.Cells(4).Value = StrToDecDef(dr("STOCK").ToString, 0)
                    If (Acc) Then
                        ' Example: stored stock 10 and counted 3 with Acc True gives a cell 5 of
                        ' 13.
                        Row.Cells(5).Value = StrToDecDef(dr("STOCK").ToString, 0) + StrToDecDef(Row.Cells(5).Value, 0)
                    End If
                    ' Difference is counted minus stored stock. Continuing the example: with Acc
                    ' True it is 13 - 10 = 3, and with Acc False it is 3 - 10 = -7.
                    Row.Cells(6).Value = Row.Cells(5).Value - StrToDecDef(dr("STOCK").ToString, 0)
                    Row.Cells(7).Value = 1
                Else
                    ' On no match, the stock, difference, flag and location cells are zeroed, but
                    ' the counted quantity in cell 5 is kept.
                    Row.Cells(8).Value = 0
                    Row.Cells(4).Value = 0
                    Row.Cells(6).Value = 0
                    Row.Cells(7).Value = 0
                End If

            End If
        Catch ex As Exception
            Log("!! #Exception:Mamut:ValidateCountProductRow >> " & ex.Message)
        End Try
        Return result
    End Function


    ''' <summary>
    ''' Fills the first three columns of the caller's row with PK_PRODID, PRODID and DESC of the
    ''' first matching product. The row is left untouched and False is returned when nothing
    ''' matches.
    ''' </summary>
    Public Function CompleteProductInfoOnDataSet(ByVal num As String, ByRef row As DataRow) As Boolean
        Dim result As DataSet = New DataSet()
        Dim ret As Boolean = False
        ' Same three-column match as FindProductByNumber, but only products whose USESERIAL is
        ' false qualify, so serial-tracked products are never found here.
        Dim sql As String = "SELECT PK_PRODID, PRODID, [DESC] FROM G_PROD WHERE (PRODID = '" & Replace(num.Trim(), "'", "''") & "' OR EANCODE = '" & Replace(num.Trim(), "'", "''") & "' OR COMMUNITYPRODID = '" & Replace(num.Trim(), "'", "''") & "') AND USESERIAL='false'"
        If (Connected) Then
            Try

                Dim rs As ADODB.Recordset
                Dim da As New RecordsetAdapter

                rs = Instance.executequery(sql, RootPath & "mamutout.xls", "ADORS", 1)

                da.Fill(result, rs, "PRODUCT")

                If result.Tables(0).Rows.Count > 0 Then
                    Dim dr As DataRow = result.Tables(0).Rows(0)
                    ' The target row's columns are addressed by position, so its first three
                    ' columns must accept an integer and two strings.
                    row(0) = StrToIntDef(MamutTrim(dr("PK_PRODID").ToString), 0)
                    row(1) = MamutTrim(dr("PRODID").ToString)
                    row(2) = MamutTrim(dr("DESC").ToString)
                    ret = True
                End If
            Catch ex As Exception
                Log("!! #Exception:Mamut:FindContactIdByName >> " & ex.Message)
            End Try
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Resolves a seller entered either as a number or as text to an EMPID, returning 0 when no
    ''' employee matches. The result is logged on every call.
    ''' </summary>
    Public Function VerifySellerId(ByVal num As String) As Integer
        Dim result As DataSet = New DataSet()
        Dim ret As Integer = 0
        Dim sql As String = ""

        ' Input that converts to a positive integer is matched against EMPID. Anything else,
        ' including "0", is matched as text against FIRSTNAME or EMPID2. For example, "42" gives
        ' EMPID = 42, while "AB" gives FIRSTNAME = 'AB' OR EMPID2 = 'AB'.
        If (StrToIntDef(num.Trim(), 0) > 0) Then
            sql = "SELECT EMPID FROM G_EMP WHERE EMPID = " & num.Trim()
        Else
            sql = "SELECT EMPID FROM G_EMP WHERE FIRSTNAME= '" & Replace(num.Trim(), "'", "''") & "' OR EMPID2= '" & Replace(num.Trim(), "'", "''") & "'"
        End If

        If (Connected) Then
            Try

                Dim rs As ADODB.Recordset
                Dim da As New RecordsetAdapter

                rs = Instance.executequery(sql, RootPath & "mamutout.xls", "ADORS", 1)

                da.Fill(result, rs, "EMPID")

                If result.Tables(0).Rows.Count > 0 Then
                    Dim dr As DataRow = result.Tables(0).Rows(0)
                    ret = StrToIntDef(MamutTrim(dr("EMPID").ToString), 0)

                End If
            Catch ex As Exception
                Log("!! #Exception:Mamut:VerifySellerId >> " & ex.Message)
            End Try
        End If
        Log("Seller out: " & ret.ToString())
        Return ret
    End Function

    ''' <summary>
    ''' Finds the store id for a product by store name through G_STORELINK, or 0 when not found.
    ''' This store id and the location id from GetProductWarehouseLocationID are the keys
    ''' GetProductWarehouseLocationStock takes.
    ''' </summary>
    Public Function GetProductWarehouseID(ByVal warehouse As String, ByVal ProductId As Integer) As Integer
        Dim result As DataSet = New DataSet()
        Dim ret As Integer = 0
        Dim sql As String = "SELECT FK_STORE FROM G_STORELINK WHERE STORENAME='" & Replace(warehouse, "'", "''") & "' AND FK_PRODUCT='" & ProductId.ToString() & "'"

        If (Connected) Then
            Try

                Dim rs As ADODB.Recordset
                Dim da As New RecordsetAdapter

                rs = Instance.executequery(sql, RootPath & "mamutout.xls", "ADORS", 1)

                da.Fill(result, rs, "PRODUCT")

                If result.Tables(0).Rows.Count > 0 Then
                    Dim dr As DataRow = result.Tables(0).Rows(0)
                    ret = StrToIntDef(MamutTrim(dr("FK_STORE").ToString), 0)

                End If
            Catch ex As Exception
                Log("!! #Exception:Mamut:VerifySellerId >> " & ex.Message)
            End Try
        End If
        Return ret
    End Function


    ''' <summary>
    ''' Returns the FK_LOCATION of the link matching store, product and location name, or 0 when
    ''' there is no such link.
    ''' </summary>
    Public Function GetProductWarehouseLocationID(ByVal location As String, ByVal warehouseId As Integer, ByVal ProductId As Integer) As Integer
        Dim result As DataSet = New DataSet()
        Dim ret As Integer = 0
        Dim sql As String = "SELECT FK_LOCATION FROM G_STORELINK WHERE FK_STORE='" & warehouseId.ToString() & "' AND FK_PRODUCT='" & ProductId.ToString() & "' AND LOCNAME='" & Replace(location, "'", "''") & "'"

        If (Connected) Then
            Try
                Log("WAREHOUSE LOCATION SQL: " & sql)
                Dim rs As ADODB.Recordset
                Dim da As New RecordsetAdapter

                rs = Instance.executequery(sql, RootPath & "mamutout.xls", "ADORS", 1)

                da.Fill(result, rs, "PRODUCT")

                If result.Tables(0).Rows.Count > 0 Then
                    Dim dr As DataRow = result.Tables(0).Rows(0)
                    ret = StrToIntDef(MamutTrim(dr("FK_LOCATION").ToString), 0)

                End If
            Catch ex As Exception
                Log("!! #Exception:Mamut:VerifySellerId >> " & ex.Message)
            End Try
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Returns the STOCK of the link matching store, product and location id as a Decimal, or 0
    ''' when there is no link, so a missing link and zero stock give the same result.
    ''' </summary>
    Public Function GetProductWarehouseLocationStock(ByVal locationId As Integer, ByVal warehouseId As Integer, ByVal ProductId As Integer) As Decimal
        Dim result As DataSet = New DataSet()
        Dim ret As Decimal = 0
        Dim sql As String = "SELECT STOCK FROM G_STORELINK WHERE FK_STORE='" & warehouseId.ToString() & "' AND FK_PRODUCT='" & ProductId.ToString() & "' AND FK_LOCATION='" & locationId.ToString() & "'"

        If (Connected) Then
            Try
                Log("WAREHOUSE LOCATION STOCK SQL: " & sql)
                Dim rs As ADODB.Recordset
                Dim da As New RecordsetAdapter

                rs = Instance.executequery(sql, RootPath & "mamutout.xls", "ADORS", 1)

                da.Fill(result, rs, "PRODUCT")

                If result.Tables(0).Rows.Count > 0 Then
                    Dim dr As DataRow = result.Tables(0).Rows(0)
                    ret = StrToDecDef(MamutTrim(dr("STOCK").ToString), 0)

                End If
            Catch ex As Exception
                Log("!! #Exception:Mamut:GetProductWarehouseLocationStock >> " & ex.Message)
            End Try
        End If
        Return ret
    End Function

#Region " CreateContact "

    ''' <summary>
    ''' Returns the id of an existing contact with the same name, or creates a new one and returns
    ''' its Contid. There is no Try and no Connected check, so API errors propagate to the caller.
    ''' </summary>
    Public Function CreateContact(name As String, street As String, zip As String, city As String, contactFirst As String,
                                   contactLast As String) As Integer

        Dim contact As Object
        Dim newCustid As Integer = 0

        ' The contact object is created before the existence check, so it is created even when the
        ' contact already exists.
        contact = Instance.createcontactobject
        ' The duplicate check is an exact, case-insensitive name match only. When not connected
        ' the lookup returns 0, so the code goes on to create a contact.
        newCustid = FindContactIdByName(name.Trim.ToUpper)

        If newCustid > 0 Then
            Log("?? Contact (" & name & ") already exists")
        Else
            ' CreateNew must come before the property assignments, and Save must come before
            ' Contid is read, because the id is taken from the object only after it has been
            ' saved.
            contact.CreateNew(0)
            contact.Contname = name
            contact.Cont = True
            contact.Street = street
            contact.Zipcode = zip
            contact.City = city
            contact.Cpersfirstname = contactFirst
            contact.Cperslastname = contactLast
            contact.Save()
            ' Convert.ToInt32 throws if Contid cannot be converted, and that exception reaches the
            ' caller.
            newCustid = Convert.ToInt32(contact.Contid)
            Log("?? New Contact (" & name & ") Created with id: " & newCustid.ToString)
        End If

        Return newCustid

    End Function

#End Region

End Class
