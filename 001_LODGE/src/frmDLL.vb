' Holds printer and till settings for a form that is reached through DefInstance and hides itself
' after printing. Printer choice compares names returned by getRegKey, ignoring case, with the
' installed VB6-compatibility Printers collection, and stores the match in the Printer field. Raw
' spooler functions are declared from winspool.drv for sending bytes straight to a device.
' Printing is driven by tmrPrint: enabling it queues a Tick, which loops over gType reprints times
' and then hides the form.
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility

Partial Friend Class frmDLL
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Raw spooler entry points. The Win32 order is OpenPrinter, StartDocPrinter, StartPagePrinter
    ''' and WritePrinter, then EndPagePrinter, EndDocPrinter and ClosePrinter in reverse. Each
    ''' returns nonzero on success, and SetLastError lets Marshal.GetLastWin32Error give the cause
    ''' of a zero.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("winspool.drv", EntryPoint:="ClosePrinter", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)>
    Private Shared Function ClosePrinter(
         ByVal hPrinter As Integer) As Integer
    End Function


    <System.Runtime.InteropServices.DllImport("winspool.drv", EntryPoint:="EndDocPrinter", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)>
    Private Shared Function EndDocPrinter(
         ByVal hPrinter As Integer) As Integer
    End Function

    <System.Runtime.InteropServices.DllImport("winspool.drv", EntryPoint:="EndPagePrinter", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)>
    Private Shared Function EndPagePrinter(
         ByVal hPrinter As Integer) As Integer
    End Function

    ''' <summary>
    ''' OpenPrinterA is the ANSI export, which matches CharSet.Ansi. VBByRefStr passes the name as a
    ''' string the native side may change, with any change copied back. phPrinter receives the
    ''' handle that the other calls take.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("winspool.drv", EntryPoint:="OpenPrinterA", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)>
    Private Shared Function OpenPrinter(
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.VBByRefStr)> ByRef pPrinterName As String,
         ByRef phPrinter As Integer,
         ByVal pDefault As Integer) As Integer
    End Function


    <System.Runtime.InteropServices.DllImport("winspool.drv", EntryPoint:="StartDocPrinterA", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)>
    Private Shared Function StartDocPrinter(
         ByVal hPrinter As Integer,
         ByVal Level As Integer,
         ByRef pDocInfo As DOCINFO2) As Integer
    End Function


    <System.Runtime.InteropServices.DllImport("winspool.drv", EntryPoint:="StartPagePrinter", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)>
    Private Shared Function StartPagePrinter(
         ByVal hPrinter As Integer) As Integer
    End Function

    ''' <summary>
    ''' cdBuf is the number of bytes to send, starting at pBuf. pcWritten receives how many bytes
    ''' the spooler accepted, which can be fewer than asked.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("winspool.drv", EntryPoint:="WritePrinter", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)>
    Private Shared Function WritePrinter(
        ByVal hPrinter As Integer,
        ByRef pBuf As Integer,
        ByVal cdBuf As Integer,
        ByRef pcWritten As Integer) As Integer

    End Function


    ''' <summary>
    ''' Backing store for DefInstance. m_InitializingDefInstance is True only while that property is
    ''' constructing the form.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmDLL
    Private Shared m_InitializingDefInstance As Boolean
    Private tillType As String
    Private tillPort As String
    Private tillCharSet As String
    Private tillKickString As String
    Public emulate As Boolean
    Private displayPort As String
    Public printerA4 As String
    Public printerPOS As String
    Public printerDefault As String
    Private printPOSCut As Boolean
    Public reprints As Short
    Private theDLL As Object
    Private gRS As ADODB.Recordset = New ADODB.Recordset
    Private gFontName As String
    Private gFontSize As Short
    Private gGraphics As Boolean
    Private gLogo As Boolean
    Private Const gFontNameControl As String = "Control"
    Private Const gWidth As Short = 3600
    Private gLeft As Integer
    Private gRight As Integer
    Public printerLines As Short ' Number of lines on the page
    ''' <summary>
    ''' Replaced by determinePrinter and determinePrinter2 when they match an installed printer.
    ''' Otherwise it stays the printer created here.
    ''' </summary>
    Private Printer As PowerPacks.Printing.Compatibility.VB6.Printer = New PowerPacks.Printing.Compatibility.VB6.Printer
    Private gFile As String
    Private gType As String
    Private gObject As Object
    ''' <summary>
    ''' Document kinds are distinct powers of two, so several can be combined into one value with Or
    ''' and tested with And.
    ''' </summary>
    Private Const typeQuote As Short = 2
    Private Const typeConsignment As Short = 4
    Private Const typeConsignmentReturn As Short = 8
    Private Const typeAccountSale As Short = 16
    Private Const typeAccountSaleCOD As Short = 32
    Private Const typeAccountPayment As Short = 64
    ''' <summary>
    ''' a4type holds these a4 flags, which are also single bits. For example, a4quote Or a4cashup
    ''' gives 16 + 128 = 144.
    ''' </summary>
    Private a4type As Integer
    Private Const a4normal As Short = 1
    Private Const a4accountSale As Short = 2
    Private Const a4accountSaleCOD As Short = 4
    Private Const a4accountPayment As Short = 8
    Private Const a4quote As Short = 16
    Private Const a4consignment As Short = 32
    Private Const a4payout As Short = 64
    Private Const a4cashup As Short = 128
    Private Const a4depositCredit As Short = 256

    Private Sub tmrPrint_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrPrint.Tick

        ' The timer is stopped first so its 10 ms interval does not fire again while this handler
        ' runs. Each print job needs the timer enabled again.
        tmrPrint.Enabled = False
        ' A reprints value of zero still prints once. A negative count makes the loop below run no
        ' times.
        If reprints = 0 Then
            reprints = 1
        End If
        Dim i As Short
        For i = 1 To reprints
            Select Case gType
                Case "trs"
                Case "pay"
                Case "dec"
                Case "dc"
            End Select
        Next i

        ' Errors from here on are skipped, so emulate is cleared and the form hidden even if a
        ' step fails.
        On Error Resume Next
        emulate = False
        Me.Hide()
    End Sub


    ''' <summary>
    ''' Returns a sum of flags: 2 when the printerA4 name is installed, plus 1 when the printerPOS
    ''' name is. Both found gives 3, and only POS gives 1. Only the POS match becomes Printer, and
    ''' an empty name skips its search and adds nothing.
    ''' </summary>
    Private Function determinePrinter2() As Short
        Dim cprinter As String
        Dim thePrinter As PowerPacks.Printing.Compatibility.VB6.Printer
        Dim found As Short

        cprinter = getRegKey("printerA4")
        If cprinter <> "" Then
            For Each thePrinter In PowerPacks.Printing.Compatibility.VB6.Printers
                If LCase(thePrinter.DeviceName) = LCase(cprinter) Then
                    found = CShort(2)
                    Exit For
                End If
            Next
        End If

        cprinter = getRegKey("printerPOS")
        If cprinter <> "" Then
            For Each thePrinter In PowerPacks.Printing.Compatibility.VB6.Printers
                If LCase(thePrinter.DeviceName) = LCase(cprinter) Then
                    found = CShort(found + 1)
                    Printer = thePrinter
                    Exit For
                End If
            Next
        End If
        determinePrinter2 = found
    End Function

    ''' <summary>
    ''' Returns 0 after setting Printer. Returns -1 and leaves Printer unchanged when no search
    ''' found a match.
    ''' </summary>
    Private Function determinePrinter() As Short
        Dim thePrinter As PowerPacks.Printing.Compatibility.VB6.Printer
        Dim foundPrinter As PowerPacks.Printing.Compatibility.VB6.Printer

        ' With printerDefault "1", the printerA4 name is tried first and the result is set to 1.
        ' The printerPOS search below still runs every time and reassigns the result.
        If printerDefault = "1" Then
            printerPOS = getRegKey("printerA4")
            For Each thePrinter In PowerPacks.Printing.Compatibility.VB6.Printers
                If LCase(thePrinter.DeviceName) = LCase(printerPOS) Then
                    foundPrinter = thePrinter
                    Exit For
                End If
            Next
            If Not foundPrinter Is Nothing Then
                determinePrinter = CShort(1)
            End If
        End If

        ' printerPOS ends up holding this key's value. If this search finds nothing, foundPrinter
        ' keeps any printerA4 match from above, so Printer can then be the A4 device and the
        ' result is 0.
        printerPOS = getRegKey("printerPOS")
        For Each thePrinter In PowerPacks.Printing.Compatibility.VB6.Printers
            If LCase(thePrinter.DeviceName) = LCase(printerPOS) Then
                foundPrinter = thePrinter
                Exit For
            End If
        Next
        If foundPrinter Is Nothing Then
            determinePrinter = -1
            Exit Function
        End If
        Printer = foundPrinter
        determinePrinter = 0
    End Function

    Public Sub New()
        InitializeComponent()
        ' The form is only used through its default instance and never shown, so the printer
        ' settings its Load reads are read here.
        frmDLL_Load(Me, EventArgs.Empty)
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Components are released only on an explicit Dispose, not when Disposing is False.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents Picture1 As System.Windows.Forms.PictureBox
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents comDisplay As AxMSCommLib.AxMSComm
    Public WithEvents tmrPrint As System.Windows.Forms.Timer
    Public WithEvents comTill As AxMSCommLib.AxMSComm
    Public WithEvents Label1 As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDLL))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.comDisplay = New AxMSCommLib.AxMSComm()
        Me.tmrPrint = New System.Windows.Forms.Timer(Me.components)
        Me.comTill = New AxMSCommLib.AxMSComm()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comTill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(216, 128)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(604, 269)
        Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture1.TabIndex = 1
        Me.Picture1.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'comDisplay
        '
        Me.comDisplay.Enabled = True
        Me.comDisplay.Location = New System.Drawing.Point(162, 126)
        Me.comDisplay.Name = "comDisplay"
        Me.comDisplay.OcxState = CType(resources.GetObject("comDisplay.OcxState"), System.Windows.Forms.AxHost.State)
        Me.comDisplay.Size = New System.Drawing.Size(38, 38)
        Me.comDisplay.TabIndex = 2
        '
        'tmrPrint
        '
        Me.tmrPrint.Interval = 10
        '
        'comTill
        '
        Me.comTill.Enabled = True
        Me.comTill.Location = New System.Drawing.Point(63, 126)
        Me.comTill.Name = "comTill"
        Me.comTill.OcxState = CType(resources.GetObject("comTill.OcxState"), System.Windows.Forms.AxHost.State)
        Me.comTill.Size = New System.Drawing.Size(38, 38)
        Me.comTill.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(112, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(47, 39)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "..."
        '
        'frmDLL
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(258, 57)
        Me.ControlBox = False
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.comDisplay)
        Me.Controls.Add(Me.comTill)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDLL"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comTill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' Creates the form on first read, and again after it has been disposed, so callers get an
    ''' undisposed instance. The setter replaces the instance, and setting Nothing forces a new one
    ''' on the next read.
    ''' </summary>
    Public Shared Property DefInstance() As frmDLL
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmDLL()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmDLL)
            m_vb6FormDefInstance = Value
        End Set
    End Property
End Class
