Option Strict Off
Option Explicit On
Imports System.Globalization
Imports System.Threading
Imports Microsoft.Win32
''' <summary>
''' Stands in for the program's missing utility module: the numeric text-box helpers the forms
''' call on Enter, Leave and KeyPress, the registry helpers written after the Win32 registry calls
''' (here over the managed Microsoft.Win32 registry), the computer name and the regional settings
''' the program requires.
''' </summary>
Module modUtilities

    Public Const HKEY_LOCAL_MACHINE As Integer = &H80000002
    Public Const REG_SZ As Integer = 1
    Public Const KEY_QUERY_VALUE As Integer = &H1

    Public Enum RegConst As Integer
        HKEY_LOCAL_MACHINE = &H80000002
        KEY_QUERY_VALUE = &H1
    End Enum

    Private Const ERROR_SUCCESS As Integer = 0
    Private Const ERROR_FILE_NOT_FOUND As Integer = 2
    Private Const ERROR_ACCESS_DENIED As Integer = 5
    Private Const ERROR_INVALID_HANDLE As Integer = 6
    Private Const REG_CREATED_NEW_KEY As Integer = 1
    Private Const REG_OPENED_EXISTING_KEY As Integer = 2
    ' Access bits that need a writable key: KEY_SET_VALUE and KEY_CREATE_SUB_KEY.
    Private Const KEY_WRITE_BITS As Integer = &H2 Or &H4

    ' Open keys by handle number, as the Win32 calls hand them out. Numbers start at 1, so they
    ' never meet the predefined root keys (&H80000000 and up).
    Private openKeys As New Dictionary(Of Integer, RegistryKey)
    Private nextHandle As Integer = 0

    ' The colour of the box highlighted on entry, which it gets back on leaving.
    Private boxColor As Color = SystemColors.Window

#Region "Numeric text boxes"

    ''' <summary>
    ''' On entering a money box: drops the grouping and the decimal point so the amount can be
    ''' typed again in cents ("1,250.00" becomes "125000"), drops leading zeros in a right-aligned
    ''' box, selects the whole text and highlights the box.
    ''' </summary>
    Public Sub GotFocusNumeric(ByVal lControl As TextBox)
        If lControl.BackColor <> Color.Yellow Then boxColor = lControl.BackColor
        lControl.BackColor = Color.Yellow
        lControl.Text = Replace(lControl.Text, ",", "")
        lControl.Text = Replace(lControl.Text, ".", "")
        If lControl.TextAlign = HorizontalAlignment.Right Then
            Do While Microsoft.VisualBasic.Left(lControl.Text, 1) = "0" And Len(lControl.Text) > 1
                lControl.Text = Mid(lControl.Text, 2)
            Loop
        End If
        lControl.SelectionStart = 0
        lControl.SelectionLength = Len(lControl.Text)
    End Sub

    ''' <summary>
    ''' On entering a box whose text stays as shown: selects the whole text and highlights the box.
    ''' </summary>
    Public Sub MyGotFocus(ByVal lControl As TextBox)
        If lControl.BackColor <> Color.Yellow Then boxColor = lControl.BackColor
        lControl.BackColor = Color.Yellow
        lControl.SelectionStart = 0
        lControl.SelectionLength = Len(lControl.Text)
    End Sub

    ''' <summary>
    ''' On leaving a money box: a number typed without a decimal point is in the smallest unit, so
    ''' it is divided by 10 ^ lDecimal ("1250" with 2 gives "12.50"); a number with a point is
    ''' kept. The result is shown with lDecimal decimals and no grouping. Text that is not a
    ''' number is left as typed. A box highlighted on entry gets its own colour back.
    ''' </summary>
    Public Sub MyLostFocus(ByVal lControl As TextBox, ByVal lDecimal As Integer)
        If lControl.BackColor = Color.Yellow Then lControl.BackColor = boxColor
        Dim sText As String = Replace(lControl.Text, ",", "")
        If Not IsNumeric(sText) Then Exit Sub
        Dim value As Decimal = CDec(sText)
        If InStr(sText, ".") = 0 Then
            value = value / CDec(10 ^ lDecimal)
        End If
        lControl.Text = FormatNumber(value, lDecimal, TriState.True, TriState.False, TriState.False)
    End Sub

    ''' <summary>
    ''' KeyPress filter for numeric boxes: digits, backspace and the decimal point pass; Enter and
    ''' every other key are rejected by setting KeyAscii to 0.
    ''' </summary>
    Public Sub MyKeyPress(ByRef KeyAscii As Short)
        Select Case KeyAscii
            Case 13
                KeyAscii = 0
            Case 8, 46
            Case Else
                If (KeyAscii < 48) OrElse (KeyAscii > 57) Then
                    KeyAscii = 0
                End If
        End Select
    End Sub

    ' A Val in this module is found before the VB runtime's, so it keeps the runtime's meaning
    ' for every argument the program passes: empty text and Nothing give 0.
    Public Function Val(ByVal InputStr As String) As Double
        Return Microsoft.VisualBasic.Conversion.Val(InputStr)
    End Function

    Public Function Val(ByVal Expression As Object) As Double
        Return Microsoft.VisualBasic.Conversion.Val(Expression)
    End Function

    Public Function Val(ByVal Expression As Char) As Integer
        Return Microsoft.VisualBasic.Conversion.Val(Expression)
    End Function

#End Region

#Region "Registry"

    ''' <summary>
    ''' Opens a subkey; phkResult receives its handle. Returns 0, or 2 when the key is missing.
    ''' </summary>
    Public Function RegOpenKeyEx(ByVal hKey As Object, ByVal lpSubKey As String, ByVal ulOptions As Integer, ByVal samDesired As Integer, ByRef phkResult As Object) As Integer
        Dim parent As RegistryKey = KeyOf(hKey)
        If parent Is Nothing Then Return ERROR_INVALID_HANDLE
        Try
            Dim key As RegistryKey = parent.OpenSubKey(lpSubKey, (samDesired And KEY_WRITE_BITS) <> 0)
            If key Is Nothing Then
                phkResult = 0
                Return ERROR_FILE_NOT_FOUND
            End If
            phkResult = NewHandle(key)
            Return ERROR_SUCCESS
        Catch ex As Exception
            phkResult = 0
            Return ERROR_ACCESS_DENIED
        End Try
    End Function

    ''' <summary>
    ''' Creates a subkey, or opens it when it exists; phkResult receives its handle and
    ''' lpdwDisposition 1 (created) or 2 (opened).
    ''' </summary>
    Public Function RegCreateKeyEx(ByVal hKey As Object, ByVal lpSubKey As String, ByVal Reserved As Integer, ByVal lpClass As String, ByVal dwOptions As Integer, ByVal samDesired As Integer, ByVal lpSecurityAttributes As Integer, ByRef phkResult As Object, ByRef lpdwDisposition As Object) As Integer
        Dim parent As RegistryKey = KeyOf(hKey)
        If parent Is Nothing Then Return ERROR_INVALID_HANDLE
        Try
            Dim existing As RegistryKey = parent.OpenSubKey(lpSubKey)
            If existing IsNot Nothing Then existing.Close()
            phkResult = NewHandle(parent.CreateSubKey(lpSubKey))
            lpdwDisposition = If(existing Is Nothing, REG_CREATED_NEW_KEY, REG_OPENED_EXISTING_KEY)
            Return ERROR_SUCCESS
        Catch ex As Exception
            phkResult = 0
            Return ERROR_ACCESS_DENIED
        End Try
    End Function

    ''' <summary>
    ''' Writes a string value into an open key.
    ''' </summary>
    Public Function SetValueEx(ByVal hKey As Object, ByVal sValueName As String, ByVal lType As Integer, ByVal vValue As Object) As Integer
        Dim key As RegistryKey = KeyOf(hKey)
        If key Is Nothing Then Return ERROR_INVALID_HANDLE
        Try
            key.SetValue(sValueName, CStr(vValue), RegistryValueKind.String)
            Return ERROR_SUCCESS
        Catch ex As Exception
            Return ERROR_ACCESS_DENIED
        End Try
    End Function

    ''' <summary>
    ''' Reads a value of an open key into vValue. A missing value leaves vValue as it was and
    ''' returns 2.
    ''' </summary>
    Public Function QueryValueEx(ByVal lhKey As Object, ByVal szValueName As String, ByRef vValue As Object) As Integer
        Dim key As RegistryKey = KeyOf(lhKey)
        If key Is Nothing Then Return ERROR_INVALID_HANDLE
        Dim value As Object = key.GetValue(szValueName)
        If value Is Nothing Then Return ERROR_FILE_NOT_FOUND
        vValue = value
        Return ERROR_SUCCESS
    End Function

    ''' <summary>
    ''' Closes a key opened by RegOpenKeyEx or RegCreateKeyEx.
    ''' </summary>
    Public Function RegCloseKey(ByVal hKey As Object) As Integer
        Dim handle As Integer
        If hKey Is Nothing OrElse Not Integer.TryParse(CStr(hKey), handle) Then Return ERROR_INVALID_HANDLE
        If Not openKeys.ContainsKey(handle) Then Return ERROR_INVALID_HANDLE
        openKeys(handle).Close()
        openKeys.Remove(handle)
        Return ERROR_SUCCESS
    End Function

    Private Function NewHandle(ByVal key As RegistryKey) As Integer
        nextHandle += 1
        openKeys(nextHandle) = key
        Return nextHandle
    End Function

    ' The key a handle stands for: a predefined root key or a key opened here.
    Private Function KeyOf(ByVal hKey As Object) As RegistryKey
        If hKey Is Nothing OrElse IsDBNull(hKey) Then Return Nothing
        Dim handle As Integer
        Try
            handle = CInt(hKey)
        Catch ex As Exception
            Return Nothing
        End Try
        Select Case handle
            Case &H80000000
                Return Registry.ClassesRoot
            Case &H80000001
                Return Registry.CurrentUser
            Case &H80000002
                Return Registry.LocalMachine
            Case &H80000003
                Return Registry.Users
        End Select
        If openKeys.ContainsKey(handle) Then Return openKeys(handle)
        Return Nothing
    End Function

#End Region

    ''' <summary>
    ''' The name of this computer, as the Win32 GetComputerName gives it.
    ''' </summary>
    Public Function GetComputerNameAPI() As String
        Return Environment.MachineName
    End Function

    ''' <summary>
    ''' Applies the regional settings the program requires to the running culture: short date
    ''' yyyy/MM/dd, long date "dddd, MMMM d, yyyy", times h:mm tt and h:mm:ss tt, "." for decimals
    ''' and "," for grouping. New threads take the same culture.
    ''' </summary>
    Public Sub setShortDateFormat()
        Dim ci As CultureInfo = CType(Thread.CurrentThread.CurrentCulture.Clone(), CultureInfo)
        With ci.DateTimeFormat
            .DateSeparator = "/"
            .ShortDatePattern = "yyyy/MM/dd"
            .LongDatePattern = "dddd, MMMM d, yyyy"
            .ShortTimePattern = "h:mm tt"
            .LongTimePattern = "h:mm:ss tt"
            .TimeSeparator = ":"
            .AMDesignator = "AM"
            .PMDesignator = "PM"
        End With
        With ci.NumberFormat
            .NumberDecimalSeparator = "."
            .NumberGroupSeparator = ","
            .CurrencyDecimalSeparator = "."
            .CurrencyGroupSeparator = ","
        End With
        Thread.CurrentThread.CurrentCulture = ci
        CultureInfo.DefaultThreadCurrentCulture = ci
    End Sub

End Module
