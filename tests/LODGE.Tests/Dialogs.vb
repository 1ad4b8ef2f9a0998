' The tests' hand on the program's modal windows (message boxes, input boxes, the tender pads, the
' report viewer, the program's dialogs), shared by every area's tests.
Imports System.Reflection
Imports System.Windows.Forms
Imports LODGE

''' <summary>
''' Answers the modal windows the program opens while it lives. A window is offered, in this order:
''' the next of the steps (in the order the program opens them; the window on top only); the work
''' given for its type (On, or a drive); the first rule whose key its text (caption and message)
''' holds; the one answer given. A window none of these takes is closed and named in Unexpected.
''' What each window said is kept (Said, Messages), and the reports the viewer was given (Reports).
''' The report-range copy window (frmUpdateDayEnd) closes itself and is left alone.
''' </summary>
Friend Class OBDialogs
    Implements IDisposable

    Private ReadOnly mSteps As New Queue(Of Func(Of Form, Boolean))
    Private ReadOnly mWork As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly mRules As New List(Of KeyValuePair(Of String, String))
    Private ReadOnly mAnswer As DialogResult?
    Private mBoxesOnly As Boolean
    Private ReadOnly mSeen As New HashSet(Of Form)
    Private ReadOnly mFailures As New List(Of Exception)
    Private mTop As Form
    Private mTopSince As Date
    Private WithEvents mTimer As New Timer With {.Interval = 50}
    Public ReadOnly Unexpected As New List(Of String)
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Caption and text fields of each window answered.</summary>
    Public ReadOnly Said As New List(Of String)
    ''' <summary>The type name of each window answered.</summary>
    Public ReadOnly Windows As New List(Of String)
    Public ReadOnly Reports As New List(Of CrystalDecisions.CrystalReports.Engine.ReportDocument)
    ''' <summary>How many are answering windows now (WindowTests closes message boxes while none is).</summary>
    Friend Shared Alive As Integer

    Public Sub New()
        Alive += 1
        mTimer.Start()
    End Sub

    Public Sub New(ByVal ParamArray steps() As Func(Of Form, Boolean))
        Me.New()
        For Each s In steps
            mSteps.Enqueue(s)
        Next
    End Sub

    ''' <summary>
    ''' Every window gets the answer, except one of driveType: the drive works it (fills it, clicks it)
    ''' instead.
    ''' </summary>
    Public Sub New(ByVal answer As DialogResult, Optional ByVal driveType As Type = Nothing, Optional ByVal drive As Action(Of Form) = Nothing)
        Me.New()
        mAnswer = answer
        If driveType IsNot Nothing Then mWork.Add(New KeyValuePair(Of Type, Action(Of Form))(driveType, Sub(f) drive(f)))
    End Sub

    ''' <summary>
    ''' Rules "key=reply": a window whose text holds the key gets the reply, a DialogResult name
    ''' ("Yes", "No", "OK", "Cancel"), or "&gt;text", which types text into the window's first text box
    ''' and answers OK. Other windows are answered Cancel.
    ''' </summary>
    Public Sub New(ByVal ParamArray rules() As String)
        Me.New()
        mAnswer = DialogResult.Cancel
        For Each r In rules
            Dim i = r.LastIndexOf("=")
            mRules.Add(New KeyValuePair(Of String, String)(r.Substring(0, i), r.Substring(i + 1)))
        Next
    End Sub

    ''' <summary>Message boxes only: each is answered OK (and kept); the test drives every other window itself.</summary>
    Public Shared Function Boxes() As OBDialogs
        Return New OBDialogs(DialogResult.OK) With {.mBoxesOnly = True}
    End Function

    ''' <summary>
    ''' A window of type T gets the work each time it shows (run after the tick, so the work may open
    ''' the next window); a work that fails, or leaves its window open, fails the test at Dispose.
    ''' Its window is closed, not disposed: Mono's ShowDialog of a window disposed under it was seen
    ''' not to return.
    ''' A later work for the same type takes the place of the earlier one.
    ''' </summary>
    Public Sub [On](Of T As Form)(ByVal work As Action(Of T))
        mWork.RemoveAll(Function(w) w.Key Is GetType(T))
        mWork.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T),
            Sub(f)
                Try
                    work(CType(f, T))
                    If Not f.IsDisposed AndAlso f.Visible Then Throw New InvalidOperationException(f.Text & " stayed open after its step")
                Catch ex As Exception
                    mFailures.Add(ex)
                    f.Close()
                End Try
            End Sub))
    End Sub

    Public ReadOnly Property Left As Integer
        Get
            Return mSteps.Count
        End Get
    End Property

    Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer.Tick
        Dim modal = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso f.Modal).ToArray()
        Dim top As Form = modal.LastOrDefault()
        If top IsNot mTop Then
            mTop = top
            mTopSince = Now
        End If
        If top IsNot Nothing AndAlso mSeen.Contains(top) AndAlso (Now - mTopSince).TotalSeconds > 5 Then
            ' A window already dealt with that stays on top: the test has lost its way.
            Unexpected.Add(top.GetType().Name & " left open: " & If(Text(top), top.Text))
            mTopSince = Now
            top.BeginInvoke(New MethodInvoker(AddressOf top.Close))
        End If
        For Each f In modal.Reverse()
            If mSeen.Contains(f) OrElse TypeOf f Is frmUpdateDayEnd OrElse (mBoxesOnly AndAlso Text(f) Is Nothing) Then Continue For
            ' Steps are offered the window on top only.
            If f IsNot top AndAlso Not mAnswer.HasValue Then Continue For
            Take(f)
        Next
    End Sub

    Private Sub Take(ByVal f As Form)
        mSeen.Add(f)
        AddHandler f.VisibleChanged, AddressOf Hidden
        Dim msg As String = Text(f)
        If msg IsNot Nothing Then Messages.Add(msg)
        Dim all = f.Text
        For Each fld In f.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            If fld.FieldType Is GetType(String) Then all &= " " & CStr(fld.GetValue(f))
        Next
        Said.Add(all)
        Windows.Add(f.GetType().Name)
        If TypeOf f Is frmReportShow Then Reports.Add(CType(f, frmReportShow).mReport)

        If mSteps.Count > 0 AndAlso mSteps.Peek()(f) Then
            mSteps.Dequeue()
            Exit Sub
        End If
        For Each w In mWork
            If w.Key.IsInstanceOfType(f) Then
                f.BeginInvoke(w.Value, f)
                Exit Sub
            End If
        Next
        For Each r In mRules
            If Not all.Contains(r.Key) Then Continue For
            Dim reply = r.Value
            If reply.StartsWith(">") Then
                TextBoxes(f).First().Text = reply.Substring(1)
                reply = "OK"
            End If
            AnswerWith(f, CType([Enum].Parse(GetType(DialogResult), reply), DialogResult))
            Exit Sub
        Next
        If mAnswer.HasValue Then
            AnswerWith(f, mAnswer.Value)
            Exit Sub
        End If
        Unexpected.Add(f.GetType().Name & ": " & If(msg, f.Text))
        f.BeginInvoke(New MethodInvoker(AddressOf f.Close))
    End Sub

    ''' <summary>
    ''' Answers through the window's own message loop, once its modal loop runs: an answer set while
    ''' the window was still being shown was now and then lost, and the window stayed open.
    ''' </summary>
    Private Shared Sub AnswerWith(ByVal f As Form, ByVal result As DialogResult)
        f.BeginInvoke(New MethodInvoker(Sub() f.DialogResult = result))
    End Sub

    Private Sub Hidden(ByVal sender As Object, ByVal e As EventArgs)
        Dim f = DirectCast(sender, Form)
        If f.Visible Then Exit Sub
        RemoveHandler f.VisibleChanged, AddressOf Hidden
        mSeen.Remove(f)
    End Sub

    Private Shared Iterator Function TextBoxes(ByVal c As Control) As IEnumerable(Of TextBox)
        For Each k As Control In c.Controls
            If TypeOf k Is TextBox Then Yield CType(k, TextBox)
            For Each t In TextBoxes(k)
                Yield t
            Next
        Next
    End Function

    Public Function SaidAny(ByVal part As String) As Boolean
        Return Said.Any(Function(s) s.Contains(part))
    End Function

    ''' <summary>The text of a message box, else Nothing.</summary>
    Public Shared Function Text(ByVal f As Form) As String
        Dim fi = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        If fi Is Nothing Then Return Nothing
        Return CStr(fi.GetValue(f))
    End Function

    ''' <summary>A message box (or input box): clicks the button with that caption, when its text holds containing.</summary>
    Public Shared Function Answer(ByVal caption As String, Optional ByVal containing As String = "") As Func(Of Form, Boolean)
        Return Function(f)
                   Dim b = f.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.Text.Replace("&", "") = caption)
                   If b Is Nothing Then Return False
                   If containing <> "" AndAlso Not (Text(f) & "").Contains(containing) Then Return False
                   f.BeginInvoke(New MethodInvoker(AddressOf b.PerformClick))
                   Return True
               End Function
    End Function

    ''' <summary>An input box: types the value and clicks OK.</summary>
    Public Shared Function Input(ByVal value As String) As Func(Of Form, Boolean)
        Return Function(f)
                   Dim t = f.Controls.OfType(Of TextBox)().FirstOrDefault()
                   Dim b = f.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.Text.Replace("&", "") = "OK")
                   If t Is Nothing OrElse b Is Nothing Then Return False
                   f.BeginInvoke(New MethodInvoker(Sub()
                                                       t.Text = value
                                                       b.PerformClick()
                                                   End Sub))
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' A window of the program: runs the action on it. A step that is done with the report viewer
    ''' disposes it, so the next report opens a new viewer (a closed one shown again is not told
    ''' apart reliably).
    ''' </summary>
    Public Shared Function Window(Of T As Form)(ByVal action As Action(Of T)) As Func(Of Form, Boolean)
        Return Function(f)
                   If Not TypeOf f Is T Then Return False
                   f.BeginInvoke(New MethodInvoker(Sub() action(DirectCast(f, T))))
                   Return True
               End Function
    End Function

    ''' <summary>Calls a private member of a form (a handler the designer wires).</summary>
    Public Shared Function CallPrivate(ByVal o As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(o, args)
    End Function

    ''' <summary>
    ''' On a tender pad (frmSplitTender, frmSplitTenderDep, frmSplitTenderBanq): types the amounts in
    ''' cents into cash, then credit (Nothing skips one), and presses the finish button.
    ''' </summary>
    Public Shared Sub Tender(ByVal pad As Form, ByVal cashCents As String, Optional ByVal creditCents As String = Nothing)
        Dim action = DirectCast(pad.Controls.Find("txtAction", True)(0), TextBox)
        If cashCents IsNot Nothing Then action.Text = cashCents
        If creditCents IsNot Nothing Then
            CallPrivate(pad, "lblCredit_Click", pad, EventArgs.Empty)
            action.Text = creditCents
        End If
        Dim finish = pad.Controls.Find("cmdCheckout", True)
        If finish.Length = 0 Then finish = pad.Controls.Find("cmdDeposit", True)
        DirectCast(finish(0), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' Runs the message loop until every step is used (or the time is up). A dialog that disposes
    ''' itself in its own handler (Me.Dispose(), as the program's dialogs close) leaves the other
    ''' windows disabled under Mono's Windows Forms; they are enabled again here, as on Windows.
    ''' </summary>
    Public Sub WaitAll(Optional ByVal seconds As Integer = 20)
        Dim until = Now.AddSeconds(seconds)
        Do While mSteps.Count > 0 AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If Not f.Modal Then f.Enabled = True
        Next
    End Sub

    ''' <summary>Fails, naming them, if windows no step took were opened.</summary>
    Public Sub AssertNone()
        Assert.True(Unexpected.Count = 0, String.Join(" | ", Unexpected))
    End Sub

    ''' <summary>
    ''' Runs the main window's menu action key with the steps given, until every step is used, and
    ''' fails if a window no step took was opened.
    ''' </summary>
    Public Shared Sub FromMenu(ByVal key As String, ByVal ParamArray steps() As Func(Of Form, Boolean))
        Using d As New OBDialogs(steps)
            LODGE.My.MyProject.Forms.frmMain.doMenuForms(key)
            d.WaitAll()
            d.AssertNone()
        End Using
    End Sub

    ''' <summary>
    ''' Disposes every window still open, so that the next test starts with none (and gets fresh
    ''' default form instances): each test class runs it after each of its tests.
    ''' </summary>
    Public Shared Sub CloseForms()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            f.Dispose()
        Next
    End Sub

    ''' <summary>A work given with On that failed fails the test here (its window was closed so the test could go on).</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If mTimer.Enabled Then Alive -= 1
        mTimer.Stop()
        mTimer.Dispose()
        If mFailures.Count > 0 Then Throw New AggregateException(mFailures)
    End Sub
End Class

''' <summary>
''' A class of tests of the program's windows: each of its tests starts with none open (those a test
''' leaves are disposed after it). A message box that shows while no OBDialogs answers windows is
''' closed at once and fails the test (thrown into the program's call of it, then at Dispose), so
''' that no run waits on it.
''' </summary>
Public MustInherit Class WindowTests
    Implements IDisposable

    Private WithEvents mGuard As New Timer With {.Interval = 100, .Enabled = True}
    Private ReadOnly mStray As New List(Of String)

    Private Sub mGuard_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mGuard.Tick
        If OBDialogs.Alive > 0 Then Exit Sub
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso x.Modal AndAlso OBDialogs.Text(x) IsNot Nothing).ToArray()
            If Not mStray.Contains(OBDialogs.Text(f)) Then mStray.Add(OBDialogs.Text(f))
            f.BeginInvoke(New MethodInvoker(Sub() f.DialogResult = DialogResult.Cancel))
            Throw New InvalidOperationException("Unexpected message box: " & OBDialogs.Text(f))
        Next
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        mGuard.Dispose()
        OBDialogs.CloseForms()
        ' The fonts of the windows closed are finalized now, while no window draws: libgdiplus frees a font's
        ' fontconfig data on the finalizer thread, which raced a window drawing text (a double free ended the run).
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Assert.True(mStray.Count = 0, "Unexpected message box: " & String.Join(" | ", mStray))
    End Sub
End Class
