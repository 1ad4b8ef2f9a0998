' Holds application-wide state and helpers as public module fields: one connection Cnn, four
' reusable recordsets, night-audit and declaration values, split-payment amounts and login dates.
' connect has to run first, because it opens Cnn and sets serverPath, and getLoginDate,
' ExportToCSVFile and AuditTrack build their paths from serverPath. GetDecID and autonogeneration
' each call a check_ sub to close their shared recordset before reopening it. The other helpers
' write log files, copy email templates, convert recordsets to DataTables and move tables in and
' out of grids, export tables to CSV, show a report, and send restore and IDENTITY_INSERT commands
' to SQL Server.
Option Explicit On

Imports Microsoft.Win32
Imports System.Net.Mail
Imports System.Collections.Concurrent
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module Module1

    ''' <summary>
    ''' Binds to the ANSI entry point of kernel32 through the alias; the structure is passed by
    ''' reference so the API can fill it in.
    ''' </summary>
    Public Declare Function GetVersionEx Lib "kernel32" Alias "GetVersionExA" (ByRef lpVersionInformation As OSVERSIONINFO) As Int32
    Public gSecKey As String
    Public nwPOS As Boolean
    Public POS_Name As String
    Public lst As MSComctlLib.ListItem
    Public nCol As Int16
    Public nRow As Int16
    Public arrData(,) As String
    Public arrTag(,) As String
    Public arrDataBanquet(,) As String
    Public arrDataBanquet0(,) As String
    Public userLogin As String
    Public UserID As Int16
    Public pyEmptyDeposit As Boolean
    Public g_SplitCash As Decimal
    Public g_SplitDebit As Decimal
    Public g_SplitCheque As Decimal
    Public g_SplitCredit As Decimal
    Public g_SplitChange As Decimal
    Public g_SplitAccount As Decimal
    Public paySplitTender As Int16
    Public pySplitTenderV As Boolean
    Public pyAccountSplit As Boolean
    Public IsRental As Boolean = True
    ' declaration variables
    Public gDeclarationcashCount As Decimal
    Public gDeclarationcashServer As Decimal
    Public gDeclarationcardCount As Decimal
    Public gDeclarationcardServer As Decimal
    Public gDeclarationchequeCount As Decimal
    Public gDeclarationchequeServer As Decimal
    Public gDeclarationTotalCount As Decimal
    Public gDeclarationTotalServer As Decimal
    Public gDeclarationdepositServer As Decimal
    Public gDeclarationdepositCount As Decimal
    Public gDeclarationRoomResCount As Decimal
    Public gDeclarationRoomChkInCount As Decimal

    Public Declaration_Date As Date
    Public Declaration_Float As Decimal

    Public dCompany_NightAudit As Date
    Public dCompany_NightAudit_CutOff As Date
    Public dCompany_CO_CutOff As Date
    Public dCompany_CI_CutOff As Date
    Public blpastel As Boolean
    Public blnChargeForLateArrivals As Boolean
    Public blnuserSupervisor As Boolean
    Public blnUser_Night_Audit As Boolean
    Public bBanquetOut As Boolean
    Public loginDate As Date
    Public instalDate As Date
    Public NewNightAuditID As Integer

    ''' <summary>
    ''' Shared connection used by every helper here that takes no connection argument; connect opens
    ''' it.
    ''' </summary>
    Public Cnn As New ADODB.Connection
    ''' <summary>
    ''' Shared recordsets reused across calls; a local or parameter named rs, as in
    ''' GetNewNightAuditID or RsToDataSet, hides this field inside that method.
    ''' </summary>
    Public rs As New ADODB.Recordset
    Public rs1 As New ADODB.Recordset
    Public rs2 As New ADODB.Recordset
    Public rstemp As New ADODB.Recordset

    ''' <summary>
    ''' Evaluated once when the module is first used, so a session that runs past midnight keeps
    ''' appending to the file named for its starting day.
    ''' </summary>
    Public AppLogFilePath As String = $"c:\CYRETIA\Log\4Lodge\{DateTime.Today.ToString("dd_MM_yyyy")}.log"

    ''' <summary>
    ''' Loads the ID lazily: while the cached field is 0 it runs the query, which returns the
    ''' highest existing night_auditID, or 1 when the table has no rows, and caches that value. It
    ''' returns the highest ID itself, not one above it. A query error shows a message and ends the
    ''' process.
    ''' </summary>
    Public ReadOnly Property GetNewNightAuditID As Integer
        Get

            ' Zero means "not loaded yet"; ResetNightAuditID sets it back to 0 to force a fresh
            ' read.
            If NewNightAuditID = 0 Then
                Try
                    Dim rs As ADODB.Recordset = getRSLocal("if exists(select top 1 * from night_audit) select max(night_auditID) as NewNightAuditID from night_audit else select 1 as NewNightAuditID")
                    If rs.EOF And rs.BOF Then
                    Else
                        NewNightAuditID = rs.Fields("NewNightAuditID").Value
                    End If
                Catch ex As Exception
                    MsgBox("There occured an error while determining NightAuditID for new transactions!" & Environment.NewLine & ex.Message)
                    ' Ends the whole process with exit code 0 immediately after the message is
                    ' dismissed.
                    Environment.Exit(0)
                End Try
            End If

            Return NewNightAuditID
        End Get
    End Property

    Public EncKey As String = "<ENCRYPTION_KEY>"
    Public SecurityCheck As Boolean = False
    ''' <summary>
    ''' A ConcurrentQueue lets several threads enqueue and dequeue PingItems without an explicit
    ''' lock.
    ''' </summary>
    Public QueueResult As ConcurrentQueue(Of PingItem) = New ConcurrentQueue(Of PingItem)
    Public IsRegisteredandXp As Boolean = False
    Public IsBORegistered As Boolean = True


    ''' <summary>
    ''' Makes sure the named template exists in the destination folder. If it is missing and the
    ''' source folder exists, every top-level .html file is copied across, not only the requested
    ''' one, and then the check runs again. It returns True only when the file exists after that.
    ''' For example, a missing x.html with a.html and x.html in the source copies both files and
    ''' returns True; if the source has no x.html, the other files are still copied, a message owned
    ''' by frmMain is shown, and the result is False.
    ''' </summary>
    Public Function CheckAndCreateEmailTemplateFromTemp(FileName As String) As Boolean
        Dim IsReturnValue As Boolean = False

        Dim SourcePath = "C:\Temp4LODGE\EmailTemplate\"
        Dim DestinationPath = "C:\4LODGE\EmailTemplate\"

        Dim FileExists As Boolean = System.IO.File.Exists("C:\4LODGE\EmailTemplate\" & FileName)
        Dim Files As String() = New String() {}
        If FileExists = False Then
            If System.IO.Directory.Exists(SourcePath) = True Then
                If System.IO.Directory.Exists(DestinationPath) = False Then
                    System.IO.Directory.CreateDirectory(DestinationPath)
                End If

                ' Subfolders are ignored, and so is any template that is not .html.
                Files = System.IO.Directory.GetFiles(SourcePath, "*.html", System.IO.SearchOption.TopDirectoryOnly)
                If Files.Length > 0 Then
                    For Each StrFile As String In Files
                        ' Overwrite is on, so a same-named file already at the destination is
                        ' replaced by the source copy.
                        System.IO.File.Copy(StrFile, DestinationPath & System.IO.Path.GetFileName(StrFile), True)
                    Next
                End If
            End If
        End If

        FileExists = System.IO.File.Exists("C:\4LODGE\EmailTemplate\" & FileName)

        If FileExists = False Then
            MessageBox.Show(frmMain, "Email Template file not found, Email can not be sent, Please contact CYRETIA Support.", "Missing Email Template")
            IsReturnValue = False
        Else
            IsReturnValue = True
        End If


        Return IsReturnValue
    End Function

    ''' <summary>
    ''' The field has to be cleared first, because the property only queries while the field is 0;
    ''' without this line the stale cached ID would come back.
    ''' </summary>
    Public Sub ResetNightAuditID()
        NewNightAuditID = 0
        NewNightAuditID = GetNewNightAuditID
    End Sub

    ''' <summary>
    ''' No return type is declared, so the Boolean result comes back as Object. A new frmRegister is
    ''' created only to read ConInternet and is not shown here.
    ''' </summary>
    Public Function GetConnectionStatus(Optional ShowMessage As Boolean = True)
        UpdateProgress("Checking internet connectivity")
        Dim frm As New frmRegister
        If frm.ConInternet = False Then
            If ShowMessage Then
                MsgBox("No Internet Connectivity, please check internet settings and try again.")
            End If
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Creates the log folder and file when needed, then appends one line: a UTC timestamp, a tab,
    ''' and the text. Any exception is swallowed, so a logging failure never reaches the caller.
    ''' </summary>
    Public Sub WriteLog(ByVal LogText As String)
        Try
            Dim sFolder As String = System.IO.Path.GetDirectoryName(AppLogFilePath)
            'create directory if not exists
            If System.IO.Directory.Exists(sFolder) = False Then
                System.IO.Directory.CreateDirectory(sFolder)
            End If

            'create file if not exists
            If System.IO.File.Exists(AppLogFilePath) = False Then
                ' CreateText returns an open writer; closing it releases the file before
                ' AppendText opens it again.
                System.IO.File.CreateText(AppLogFilePath).Close()
            End If

            Using writer As System.IO.StreamWriter = System.IO.File.AppendText(AppLogFilePath)
                ' U, T and C are not format specifiers, so "UTC" is written literally. hh is a
                ' 12-hour clock with no AM/PM marker, so 03:00 and 15:00 both log as 03.
                writer.WriteLine($"{DateTime.UtcNow.ToString("UTC_dd_MMM_yyyy_hh_mm_ss")}" & vbTab & LogText)
            End Using
        Catch ex As Exception
            'Do Nothing
        End Try
    End Sub

    ''' <summary>
    ''' loginDate is always today. instalDate is set to the creation time of the serverPath folder
    ''' only when that folder exists; otherwise it keeps its previous value. serverPath must already
    ''' be set by connect.
    ''' </summary>
    Public Sub getLoginDate()
        Dim fs As Scripting.FileSystemObject = New Scripting.FileSystemObject()
        loginDate = Today
        Dim fol As Scripting.Folder
        If fs.FolderExists(serverPath) Then
            fol = fs.GetFolder(serverPath)
            instalDate = fol.DateCreated
        End If

    End Sub

    ''' <summary>
    ''' Splits the lowercased path at "database.mdb" and keeps the part before it, with a trailing
    ''' backslash, as serverPath; the original-case path goes into the Jet connection string
    ''' together with the password. For example, C:\Data\Database.mdb gives serverPath c:\data\. It
    ''' returns True once Cnn opens and False after the retry path also fails. sPath is not
    ''' modified.
    ''' </summary>
    Public Function connect(ByRef sPath As String) As Boolean
        On Error GoTo L1
        Dim errorText As Boolean

        Dim userID As String
        Dim strSplit As String()
        Dim UserPass As String

        errorText = False

        ' When the path contains no "database.mdb", Split returns the whole string, so serverPath
        ' becomes the entire lowercased path plus a backslash.
        strSplit = Split(LCase(sPath), "database.mdb")
        serverPath = strSplit(0)
        If Right(serverPath, 1) <> "\" Then
            serverPath = serverPath & "\"
        End If

        userID = Nothing
        UserPass = "<DB_PASSWORD>"

        UserPass = sPath & ";Jet OLEDB:Database Password=" & UserPass

        ' Client-side cursors give recordsets opened on Cnn an accurate RecordCount, which
        ' GetDecID and ExportToCSVFile test.
        cnn.CursorLocation = ADODB.CursorLocationEnum.adUseClient

        'check recordset state
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then
            rs.Close()
        End If

        cnn.Open("Provider=Microsoft.Jet.OLEDB.4.0;" & "Persist Security Info=False;" & "Data Source= " & UserPass)


        connect = True

        Exit Function

' Retry entry: the same Open is attempted a second time.
L0:
        On Error GoTo L1
        cnn.Open("Provider=Microsoft.Jet.OLEDB.4.0;" & "Persist Security Info=False;" & "Data Source= " & UserPass)

        connect = True

        Exit Function

L1:

        ' errorText makes sure the handler sends control back to L0 only once; after that, the
        ' function falls through to False.
        If Not errorText Then

            errorText = True

            GoTo L0

        End If

        connect = False

    End Function

    ''' <summary>
    ''' State 1 is adStateOpen; these subs close a shared recordset only when it is open, because
    ''' Close on a closed recordset raises an error. check_RS, check_RS1 and check_RS2 do the same
    ''' for rs, rs1 and rs2.
    ''' </summary>
    Public Sub check_RStemp()
        If rstemp.State = 1 Then
            rstemp.Close
        End If
    End Sub

    Public Sub check_RS()
        If rs.State = 1 Then
            rs.Close()
        End If
    End Sub

    Public Sub check_RS1()
        If rs1.State = 1 Then
            rs1.Close()
        End If
    End Sub

    Public Sub check_RS2()
        If rs2.State = 1 Then
            rs2.Close()
        End If
    End Sub
    ''' <summary>
    ''' Reads Company_DeclarationID through rstemp on Cnn. A null value is replaced by 1 in the
    ''' table and 1 is returned; an empty company table returns 1 without writing anything. The
    ''' stored value must fit in Int16 (at most 32767). rstemp is left open for the next
    ''' check_RStemp call to close.
    ''' </summary>
    Public Function GetDecID() As Int16

        check_RStemp()

        rstemp.Open("select Company_DeclarationID from company;", cnn)

        If rstemp.RecordCount > 0 Then
            If IsDBNull(rstemp("Company_DeclarationID").Value) Then
                ' There is no WHERE clause, so every company row gets the ID 1.
                cnn.Execute("update company set Company_DeclarationID = 1;")
                GetDecID = 1
            Else
                ' Uses only the first row the query returns.
                GetDecID = rstemp("Company_DeclarationID").Value
            End If
        Else
            GetDecID = 1
        End If
    End Function

    ''' <summary>
    ''' Grows the form from zero size, keeping its height-to-width ratio, in steps of 215 twips, and
    ''' re-centres it on the primary screen at each step. The last step is the largest multiple of
    ''' 215 not above the original width, so a form 7000 twips wide ends at 6880.
    ''' </summary>
    Public Sub Explode(ByRef frm As System.Windows.Forms.Form)
        Dim aspect As Double
        Dim i As Integer
        Dim AWidth, AHeight As Short

        AHeight = VB6.PixelsToTwipsY(frm.Height)
        AWidth = VB6.PixelsToTwipsX(frm.Width)
        ' The ratio is taken before the size is zeroed; the loop needs it to keep the shape.
        aspect = AHeight / AWidth
        ' Size is zeroed before Show so the form first appears at its smallest.
        frm.Width = 0
        frm.Height = 0

        frm.Show()

        For i = 0 To AWidth Step 215

            frm.Width = VB6.TwipsToPixelsX(i)
            frm.Height = VB6.TwipsToPixelsY(i * aspect)
            With frm
                .Left = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(.Width)) / 2)
                .Top = VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(.Height)) / 2)
            End With
        Next i

    End Sub
    ''' <summary>
    ''' Takes the first field of the last row the query returns, drops its first character, reads
    ''' the number, adds one and puts it after "F" with zeros padded in front. For example, F00012
    ''' becomes F00013. With an empty table, Resume Next skips the failing reads, V ends up as 0,
    ''' and the code comes out as F00001.
    ''' </summary>
    Public Sub autonogeneration()

        Dim V As String

        check_RS
        rs.Open("select * from function_room", cnn)
        On Error Resume Next
        rs.MoveLast()
        V = rs.Fields(0).Value
        ' Val turns the text into a number, and the number is then stored back in V as a string;
        ' the later comparisons and "+ 1" rely on Option Strict Off to convert it back to a
        ' number.
        V = Val(Mid(V, 2, Len(V)))
        If V < 10 Then
            V = "F0000" & V + 1
        ElseIf V < 100 Then
            V = "F000" & V + 1
        ElseIf V < 1000 Then
            V = "F00" & V + 1
        ElseIf V < 10000 Then
            V = "F0" & V + 1
        ElseIf V < 100000 Then
            V = "F" & V + 1
        End If

        ' Writes the code into the first data text box of the frmFuncRoomData default instance.
        frmFuncRoomData.data(0).Text = V

    End Sub

    ''' <summary>
    ''' Maps 1 to 12 onto English month names; any other value matches no Case and returns Nothing.
    ''' </summary>
    Public Function ConvertToMonth(ByRef x As Short) As String
        Dim MonthOut As String

        Select Case x
            Case 1
                MonthOut = "January"
            Case 2
                MonthOut = "February"
            Case 3
                MonthOut = "March"
            Case 4
                MonthOut = "April"
            Case 5
                MonthOut = "May"
            Case 6
                MonthOut = "June"
            Case 7
                MonthOut = "July"
            Case 8
                MonthOut = "August"
            Case 9
                MonthOut = "September"
            Case 10
                MonthOut = "October"
            Case 11
                MonthOut = "November"
            Case 12
                MonthOut = "December"

        End Select
        ConvertToMonth = MonthOut
    End Function

    ''' <summary>
    ''' Writes the query rows to a CSV file in serverPath whose name is the fixed prefix followed by
    ''' year, month and day, after deleting any file already there. The header holds quoted field
    ''' names. In the rows, field 10 (CostCode) prints a blank when it is 0, type 202 (adVarWChar)
    ''' values are quoted, type 135 (adDBTimeStamp) values are written as dd/mm/yyyy, and everything
    ''' else is written as is.
    ''' </summary>
    Public Sub ExportToCSVFile()
        Dim csvQuery As String
        Dim fs As Scripting.FileSystemObject = New Scripting.FileSystemObject()

        Dim path As Object
        Dim strDay, strMonth As String
        ' Str puts a leading space before positive numbers, so Trim is applied before measuring:
        ' day 7 gives " 7", then "7" of length 1, then "07".
        If Len(Trim(Str(Day(Today)))) = 1 Then
            strDay = "0" & Trim(Day(Today))
        Else
            strDay = Day(Today)
        End If

        If Len(Trim(Str(Month(Today)))) = 1 Then
            strMonth = "0" & Trim(Month(Today))
        Else
            ' Str keeps the leading space here (month 11 gives " 11"); the Trim calls on the next
            ' line remove it.
            strMonth = Str(Month(Today))
        End If
        path = serverPath & "4LODGEPAS" & Trim(Year(Today)) & Trim(strMonth) & Trim(strDay)

        If fs.FileExists(path & ".csv") Then
            fs.DeleteFile(path & ".csv")
        End If

        ' Uses the fixed file number 1; the Finally block closes it even when the query or a write
        ' fails.
        FileOpen(1, path & ".csv", OpenMode.Output)
        Try
        Dim fieldIndex As Int16
        Dim rec As String
        Dim rs As ADODB.Recordset
        rec = "SELECT Period,PastelDate,GDC,AccountNumber,Reference,Decription1,Amount,[Tax Type],[Tax Amount],[OpenItemType],[CostCode],[ContractAccount],[Exchange Rate],[Bank ExchangeRate],[Batch ID],[Discount TaxType],[Discount Amount],[HomeAmount] FROM PastelDescription"
        rs = getRSLocal(rec, Cnn)
        ' With no rows, the file stays empty, yet the success message is still shown when blpastel
        ' is set.
        If rs.RecordCount > 0 Then

            For fieldIndex = 0 To rs.Fields.Count - 1 Step 1
                csvQuery = csvQuery & """" & rs.Fields(fieldIndex).Name & """" & ","
            Next
            PrintLine(1, Left(csvQuery, Len(csvQuery) - 1))

            While (Not rs.EOF)
                csvQuery = ""

                For fieldIndex = 0 To rs.Fields.Count - 1 Step 1

                    If fieldIndex = 10 Then
                        If rs.Fields(fieldIndex).Value = 0 Then
                            csvQuery = csvQuery & " ,"
                        Else
                            csvQuery = csvQuery & rs.Fields(fieldIndex).Value & ","
                        End If
                    ElseIf rs.Fields(fieldIndex).Type = 202 Then
                        csvQuery = csvQuery & """" & rs.Fields(fieldIndex).Value & Chr(34) & ","
                    ElseIf rs.Fields(fieldIndex).Type = 135 Then
                        csvQuery = csvQuery & VB6.Format(rs.Fields(fieldIndex).Value, "dd/mm/yyyy") & ","
                    Else
                        csvQuery = csvQuery & rs.Fields(fieldIndex).Value & ","
                    End If

                Next
                ' Drops the trailing comma left by the loop.
                csvQuery = Left(csvQuery, Len(csvQuery) - 1)
                PrintLine(1, csvQuery)
                rs.MoveNext()
            End While

        End If
        Finally
            FileClose(1)
        End Try
        If blpastel Then MsgBox("Pastel CSV File, was succesfully exported to " & path, MsgBoxStyle.Information, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name)


    End Sub

    ''' <summary>
    ''' Appends one line (date, time, a fixed label and strTasks) to the day's log file in the Log
    ''' folder under serverPath. Resume Next makes any failure, including folder creation, pass
    ''' silently.
    ''' </summary>
    Public Sub AuditTrack(ByRef strTasks As String)
        Dim fnum As Integer

        On Error Resume Next
        fnum = FreeFile()
        Dim mydate As String
        mydate = VB6.Format(Now, "yyyymmdd")
        ' Reassigns serverPath in upper case, and every later user of serverPath sees that value.
        serverPath = UCase(Split(LCase(serverPath), "4Lodge.mdb")(0))

        If Len(Dir(serverPath & "\Log", FileAttribute.Directory)) = 0 Then MkDir(serverPath & "\Log")

        FileOpen(fnum, serverPath & "\Log\4LodgeLog" & VB6.Format(Now, "yyyymmdd") & ".txt", OpenMode.Append)
        ' WriteLine puts quotation marks around string arguments, so each entry is written quoted.
        WriteLine(fnum, New Object() {mydate & " " & FormatDateTime(Now, DateFormat.LongTime) & " 4LODGE " & strTasks})
        FileClose(fnum)

    End Sub
    ''' <summary>
    ''' Wraps the converted recordset as the single table "Table1".
    ''' </summary>
    Public Function RsToDataSet(ByVal rs As ADODB.Recordset) As DataSet
        Dim ds As New DataSet
        ds.Tables.Add(RsToDataTable(rs, "Table1"))

        Return ds
    End Function

    Public Function RsToDataTable(ByVal rs As ADODB.Recordset, Optional ByVal TableName As String = "temp") As DataTable
        ' The table is built from the recordset's fields, from the current row to the end.
        Dim dt As New DataTable(TableName)
        Dim fld As ADODB.Field
        For Each fld In rs.Fields
            ' Every column is typed Object, so field values are stored without any conversion.
            dt.Columns.Add(fld.Name, GetType(Object))
        Next
        Do Until rs.EOF
            dt.Rows.Add((From f As ADODB.Field In rs.Fields Select f.Value).ToArray())
            ' Leaves the recordset at EOF; a caller that wants to read it again has to reposition
            ' it first.
            rs.MoveNext()
        Loop
        Return dt

    End Function

    ''' <summary>
    ''' Shows the rows of dt in grd, one column per column of dt (a check box for a Boolean), and
    ''' keeps dt for GridToTable. The grid holds the rows itself: bound to the table, Mono's
    ''' DataGridView commits a blank row when its new-row line is entered and puts what is typed
    ''' there in yet another row.
    ''' </summary>
    Public Sub TableToGrid(ByVal grd As DataGridView, ByVal dt As DataTable)
        Dim dc As DataColumn
        Dim dr As DataRow
        grd.Columns.Clear()
        For Each dc In dt.Columns
            ' IIf evaluates both branches, so both column objects are created and the unused one
            ' is discarded.
            grd.Columns.Add(IIf(dc.DataType Is GetType(Boolean), New DataGridViewCheckBoxColumn, New DataGridViewTextBoxColumn))
            grd.Columns(dc.Ordinal).Name = dc.ColumnName
            grd.Columns(dc.Ordinal).HeaderText = dc.ColumnName
            ' The grid's column value type matches the table column, so edited cells hold values
            ' GridToTable can assign back.
            grd.Columns(dc.Ordinal).ValueType = dc.DataType
        Next
        For Each dr In dt.Rows
            ' Rows.Add returns the new index, which is used to tag that grid row with its source
            ' DataRow.
            grd.Rows(grd.Rows.Add(dr.ItemArray)).Tag = dr
        Next
        grd.Tag = dt
    End Sub

    ''' <summary>
    ''' The table TableToGrid showed in grd, with the user's edits: a changed cell changes its row
    ''' (each grid row keeps its table row, so sorting the grid moves nothing), a row typed on the
    ''' new-row line is added (a cell left empty keeps the column's default).
    ''' A value its column can't hold throws before anything is saved: call it inside the save's Try.
    ''' </summary>
    Public Function GridToTable(ByVal grd As DataGridView) As DataTable
        Dim dt As DataTable = grd.Tag
        Dim row As DataGridViewRow
        Dim dr As DataRow
        Dim i As Integer
        ' Commits the cell being edited, so its value is included.
        grd.EndEdit()
        For Each row In grd.Rows
            If Not row.IsNewRow Then
                ' A row typed on the new-row line gets a fresh DataRow, which is stored in its
                ' Tag; a second call then updates that same DataRow instead of adding another.
                If row.Tag Is Nothing Then row.Tag = dt.Rows.Add()
                dr = row.Tag
                For i = 0 To dt.Columns.Count - 1
                    ' Cells are matched to table columns by index, which holds because TableToGrid
                    ' adds the columns in ordinal order. Empty cells are skipped, and equal values
                    ' are not rewritten.
                    If Not IsNothing(row.Cells(i).Value) AndAlso Not row.Cells(i).Value.Equals(dr(i)) Then dr(i) = row.Cells(i).Value
                Next i
            End If
        Next
        Return dt
    End Function

    ''' <summary>
    ''' Restore Database
    ''' </summary>
    ''' <param name="RestoreDBName">Restore DB Name</param>
    ''' <param name="RestoreBAKFileName">Restore Bak File Name</param>
    ''' <param name="DatabasePath">Database Path</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function RestoreDataBase(ByVal RestoreDBName As String, ByVal RestoreBAKFileName As String, ByVal DatabasePath As String, ByRef conn As ADODB.Connection)
        Dim Status As Boolean = True

        If Not IsNothing(conn) Then

            Try
                Dim sqlquery As String

                ' Each query only runs when no database with that name exists. When the target
                ' .mdf is already present, REPLACE lets the restore overwrite it. The backup's
                ' logical files must be named after the .bak file name and that name plus _log:
                ' with Hotel, HotelBak and D:\SQL, HotelBak.bak is restored with HotelBak moved to
                ' D:\SQL\Hotel.mdf and HotelBak_log moved to D:\SQL\Hotel_log.ldf.
                If IO.File.Exists(DatabasePath & "\" & RestoreDBName & ".mdf") Then
                    sqlquery = "IF NOT EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'" & Replace(RestoreDBName, "'", "''") & "') " & _
                    "RESTORE DATABASE " & RestoreDBName & " FROM DISK='" & Replace(DatabasePath, "'", "''") & "\" & Replace(RestoreBAKFileName, "'", "''") & ".bak' WITH " & _
                    " REPLACE, MOVE '" & Replace(RestoreBAKFileName, "'", "''") & "' TO '" & Replace(DatabasePath, "'", "''") & "\" & Replace(RestoreDBName, "'", "''") & ".mdf', MOVE '" & Replace(RestoreBAKFileName, "'", "''") & "_log' TO '" & Replace(DatabasePath, "'", "''") & "\" & Replace(RestoreDBName, "'", "''") & "_log.ldf'"

                Else
                    sqlquery = "IF NOT EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'" & Replace(RestoreDBName, "'", "''") & "') " & _
                    "RESTORE DATABASE " & RestoreDBName & " FROM DISK='" & Replace(DatabasePath, "'", "''") & "\" & Replace(RestoreBAKFileName, "'", "''") & ".bak' WITH " & _
                    "MOVE '" & Replace(RestoreBAKFileName, "'", "''") & "' TO '" & Replace(DatabasePath, "'", "''") & "\" & Replace(RestoreDBName, "'", "''") & ".mdf', MOVE '" & Replace(RestoreBAKFileName, "'", "''") & "_log' TO '" & Replace(DatabasePath, "'", "''") & "\" & Replace(RestoreDBName, "'", "''") & "_log.ldf'"

                End If

                conn.Execute(sqlquery)
            Catch ex As Exception
                Status = False
                MsgBox(ex.Message & "Parameters: RestoreDBName-" & RestoreDBName & ", RestoreBAKFileName-" & RestoreBAKFileName & ", DatabasePath-" & DatabasePath)
            End Try
        Else
            Status = False
            MsgBox("Some issue occured in ADODB connection.")
        End If


        'throw exception
        If Status = False Then
            Throw New Exception("Exception Occured in Restoring DataBase.")
        End If
    End Function

    ''' <summary>
    ''' The two flag values SetIdentityInsert accepts, compared after trimming and upper-casing.
    ''' </summary>
    Public Class IndentityValues
        Public Const flagON = "ON"
        Public Const flagOFF = "OFF"
        ' Add as many items as needed
    End Class

    ''' <summary>
    ''' SetIdentityInsert
    ''' </summary>
    ''' <param name="TableName">TableName</param>
    ''' <param name="IndentityFlag">ON/OFF</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SetIdentityInsert(ByVal TableName As String, ByVal IndentityFlag As String, ByRef conn As ADODB.Connection)
        ' Blank arguments and flags other than ON or OFF are rejected with a message followed by
        ' the exception below.
        Dim Status As Boolean = True

        If Not IsNothing(conn) Then
            If TableName.Trim = "" Then
                Status = False
                MsgBox("Table Name cannot be blank.")
            ElseIf IndentityFlag.Trim = "" Then
                Status = False
                MsgBox("IndentityFlag cannot be blank.")
            ElseIf IndentityFlag.Trim.ToUpper <> IndentityValues.flagON And IndentityFlag.Trim.ToUpper <> IndentityValues.flagOFF Then
                Status = False
                MsgBox("Indentity Flag should be ON or OFF")
            Else
                Try
                    ' The SET is sent only when sys.columns shows an identity column on the table,
                    ' so other tables are a no-op. IDENTITY_INSERT applies to the session and to
                    ' only one table at a time, so the caller's inserts have to use this same
                    ' conn, and the flag has to be switched OFF before it is set for another
                    ' table.
                    conn.Execute("if exists (select 1 from sys.columns c where c.object_id = object_id('" & Replace(TableName, "'", "''") & "') and c.is_identity =1) begin SET IDENTITY_INSERT " & TableName & " " & IndentityFlag & " end")
                Catch ex As Exception
                    Status = False
                    MsgBox(ex.Message & "Parameters: TableName-" & TableName & "IndentityFlag-" & IndentityFlag)
                End Try
            End If
        Else
            Status = False
            MsgBox("Some issue occured in ADODB connection.")
        End If


        'throw exception
        If Status = False Then
            Throw New Exception("Exception Occured in SetIdentityInsert.")
        End If
    End Function

    ''' <summary>
    ''' When tableName is exactly "COMPANY", commas in every cell are replaced by spaces in the
    ''' caller's own table before export. Values are joined with commas and no quoting. The user
    ''' picks a folder, and the file is named after the table plus a two-digit day, the culture's
    ''' month abbreviation, a four-digit year and the 24-hour time. Cancelling leaves SelectedPath
    ''' empty, so nothing is written.
    ''' </summary>
    Public Function DataTableToCSV(ByVal datatable As DataTable, ByVal tableName As String)

        If tableName = "COMPANY" Then
            For rowIndex As Integer = 0 To datatable.Rows.Count - 1
                For columnIndex As Integer = 0 To datatable.Columns.Count - 1
                    datatable.Rows(rowIndex)(columnIndex) = datatable.Rows(rowIndex)(columnIndex).ToString.Replace(",", " ")
                Next
            Next
        End If

        Dim strData As New List(Of String)()

        Dim columnNames As String() = datatable.Columns.Cast(Of DataColumn)().[Select](Function(column As DataColumn) column.ColumnName).ToArray()

        Dim firstRow As String = [String].Join(",", columnNames)
        strData.Add(firstRow)

        Dim datarows As EnumerableRowCollection(Of String) = datatable.AsEnumerable().[Select](Function(row As DataRow) [String].Join(",", row.ItemArray))

        strData.AddRange(datarows)

        Dim folderDialog As New FolderBrowserDialog()

        folderDialog.ShowDialog()
        Try

            If folderDialog.SelectedPath <> "" Then
                Dim csvFilePath As String = folderDialog.SelectedPath & "\" & tableName & "_" & String.Format("{0:00}-{1:MMM}-{2:0000}_{3:00}-{4:00}-{5:00}", DateTime.Now.Day, DateTime.Now, DateTime.Now.Year, DateTime.Now.Hour, DateTime.Now.Minute, DateTime.Now.Second) + ".csv"
                System.IO.File.WriteAllLines(csvFilePath, strData)

                MsgBox("Exported successfully.")
            End If

        Catch ex As IO.IOException
            ' This error is recognised only by its message text.
            If ex.Message.Contains("A required privilege is not held by the client.") Then
                MsgBox("Unable to create file on the selected location, due to insufficient write permission!")
            Else
                MsgBox("There occured some error!" & vbNewLine & ex.Message)
            End If
        Catch ex As Exception
            MsgBox("There occured some error!" & vbNewLine & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Builds the room sheet report rather than a CSV file, puts the company name from the first
    ''' query row (a null becomes an empty string) into the Section8 text object, and shows the
    ''' report modally in frmReportShow. When openConnectionReport fails, the report is shown
    ''' without the name.
    ''' </summary>
    Public Sub ExportToCSVRoomSheetFile()

        Dim dbCommand As New ADODB.Command

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim oRpt As Object
        oRpt = New cryRoomSheet()


        If openConnectionReport() = True Then
            Dim oRs As ADODB.Recordset
            Dim rString As String
            rString = "SELECT company1.Company_Name, Report.Report_Heading FROM [4Lodge].dbo.company as company1, Report;"
            oRs = getRSreport(rString)
            Dim strCompanyName As String = IIf(IsDBNull(oRs.Fields("Company_Name").Value) = True, "", oRs.Fields("Company_Name").Value)

            CType(oRpt.ReportDefinition.Sections("Section8").ReportObjects("txtCompanyName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = strCompanyName

        End If

        frmReportShow.Text = "Room Sheet"

        frmReportShow.CrViewer1.ReportSource = oRpt

        ' The cursor is restored before ShowDialog, because ShowDialog blocks until the viewer is
        ' closed.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        frmReportShow.ShowDialog()

    End Sub

    ''' <summary>
    ''' Same export as DataTableToCSV, as a Sub and without the comma stripping for COMPANY.
    ''' </summary>
    Public Sub DataTableToCSVNew(ByVal datatable As DataTable, ByVal tableName As String)

        Dim strData As New List(Of String)()

        Dim columnNames As String() = datatable.Columns.Cast(Of DataColumn)().[Select](Function(column As DataColumn) column.ColumnName).ToArray()

        Dim firstRow As String = [String].Join(",", columnNames)
        strData.Add(firstRow)

        Dim datarows As EnumerableRowCollection(Of String) = datatable.AsEnumerable().[Select](Function(row As DataRow) [String].Join(",", row.ItemArray))

        strData.AddRange(datarows)

        Dim folderDialog As New FolderBrowserDialog()
        folderDialog.ShowDialog()

        Try
            If folderDialog.SelectedPath <> "" Then
                Dim csvFilePath As String = folderDialog.SelectedPath & "\" & tableName & "_" & String.Format("{0:00}-{1:MMM}-{2:0000}_{3:00}-{4:00}-{5:00}", DateTime.Now.Day, DateTime.Now, DateTime.Now.Year, DateTime.Now.Hour, DateTime.Now.Minute, DateTime.Now.Second) + ".csv"
                System.IO.File.WriteAllLines(csvFilePath, strData)

                MsgBox("Exported successfully.")
            End If

        Catch ex As IO.IOException
            If ex.Message.Contains("A required privilege is not held by the client.") Then
                MsgBox("Unable to create file on the selected location, due to insufficient write permission!")
            Else
                MsgBox("There occured some error!" & vbNewLine & ex.Message)
            End If
        Catch ex As Exception
            MsgBox("There occured some error!" & vbNewLine & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' A counter and status pair stored in QueueResult.
    ''' </summary>
    Public Class PingItem
        Public Counter As Integer
        Public Status As Boolean

    End Class


End Module
