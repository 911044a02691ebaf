Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's own forms as a user would. While Run works, every modal dialog that
''' opens is noted in Seen and handed to the answer given for its type, or else closed.
''' </summary>
Friend Module Ui
    Public ReadOnly DataFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "KidsRegister")
    Public Const PASS As String = "pass1"

    ''' <summary>What each dialog said: frmMessage's and MessageBox's text, else the form's name.</summary>
    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly answers As New Dictionary(Of Type, Action(Of Form))
    Private ReadOnly showing As New Dictionary(Of Form, Date)
    Private ReadOnly shown As New List(Of Form)
    Private failure As Exception

    Public Sub Answer(Of T As Form)(act As Action(Of T))
        answers(GetType(T)) = Sub(f) act(CType(f, T))
    End Sub

    Public Sub Run(act As Action)
        failure = Nothing
        Seen.Clear()
        ' A thread of its own posts Tick to this thread, where whichever message loop is running,
        ' a dialog's own among them, carries it out.
        Using pump As New Control()
            pump.CreateControl()
            Dim running = True
            Dim poll As New Threading.Thread(Sub()
                                                 While running
                                                     Threading.Thread.Sleep(30)
                                                     pump.BeginInvoke(New MethodInvoker(AddressOf Tick))
                                                 End While
                                             End Sub) With {.IsBackground = True}
            poll.Start()
            act()
            For i = 1 To 20
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Next
            running = False
            poll.Join()
            Application.DoEvents()
        End Using
        ' Dialogs left undisposed crash Mono's finalizer at exit; the program's My.Forms makes
        ' a new one when it is next shown.
        For Each f In shown
            f.Dispose()
        Next
        shown.Clear()
        showing.Clear()
        answers.Clear()
        If failure IsNot Nothing Then Throw New Exception("a dialog's answer failed", failure)
    End Sub

    ''' <summary>
    ''' A dialog is noted when first seen and answered, or closed, a little later: Mono's
    ''' ShowDialog pumps messages before its modal loop starts, and a close that comes then is
    ''' lost. So a dialog without an answer is closed again at each tick while it stays.
    ''' </summary>
    Private Sub Tick()
        Dim shownRaised = GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If Not (f.Modal AndAlso f.Visible AndAlso CBool(shownRaised.GetValue(f))) Then Continue For
            Dim act As Action(Of Form) = Nothing
            Dim answered = answers.TryGetValue(f.GetType(), act)
            Dim since As Date
            If Not showing.TryGetValue(f, since) Then
                showing(f) = Date.Now
                AddHandler f.FormClosed, Sub() showing.Remove(f)
                shown.Add(f)
                Dim msg = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                If TypeOf f Is frmMessage Then
                    Seen.Add(CType(f, frmMessage).lblMessage.Text)
                Else
                    Seen.Add(If(msg Is Nothing, f.Name, CStr(msg.GetValue(f))))
                End If
            ElseIf since = Date.MaxValue Then
                If Not answered Then f.Close()
            ElseIf (Date.Now - since).TotalMilliseconds > 100 Then
                showing(f) = Date.MaxValue
                Try
                    If answered Then act(f) Else f.Close()
                Catch ex As Exception
                    failure = If(failure, ex)
                    f.Close()
                End Try
            End If
        Next
    End Sub

    ''' <summary>A tap on a button (NotSelectableButton can't take PerformClick).</summary>
    Public Sub Click(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>A scanner or keyboard entry: the code's text, then Enter.</summary>
    Public Sub Scan(main As frmMain, code As String)
        Run(Sub()
                main.txtEnter.Text = code
                GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.txtEnter, {New KeyPressEventArgs(ControlChars.Cr)})
            End Sub)
    End Sub

    ''' <summary>A first start: no data folder, the notice's OK (box ticked or not) and PASS registered.</summary>
    Public Function StartRegister(Optional tick As Boolean = True) As frmMain
        If Directory.Exists(DataFolder) Then Directory.Delete(DataFolder, True)
        Answer(Of frmAlarm)(Sub(a)
                                a.chkMessage.Checked = tick
                                Click(a.btnOK)
                            End Sub)
        Answer(Of frmPassword)(Sub(p)
                                   p.txtNewPassword.Text = PASS
                                   p.txtConfirmPassword.Text = PASS
                                   Click(p.btnOK)
                               End Sub)
        Return Open()
    End Function

    ''' <summary>Shows the register as the program does, with the answers given before.</summary>
    Public Function Open() As frmMain
        Dim main As frmMain = Global.KidsRegister.My.MyProject.Forms.frmMain
        Run(AddressOf main.Show)
        Return main
    End Function

    ''' <summary>Parents' settings: せってい, then PASS, then whatever master does on frmMaster.</summary>
    Public Sub Settings(main As frmMain, master As Action(Of frmMaster))
        Answer(Of frmPassword)(Sub(p)
                                   p.txtPassword.Text = PASS
                                   Click(p.btnOK)
                               End Sub)
        Answer(Of frmMaster)(Sub(m)
                                 master(m)
                                 Click(m.btnClose)
                             End Sub)
        Run(Sub() Click(main.btnSetting))
    End Sub
End Module
