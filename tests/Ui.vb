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
    Private ReadOnly showing As New HashSet(Of Form)
    Private failure As Exception

    Public Sub Answer(Of T As Form)(act As Action(Of T))
        answers(GetType(T)) = Sub(f) act(CType(f, T))
    End Sub

    Public Sub Run(act As Action)
        failure = Nothing
        Seen.Clear()
        Using tmr As New Timer With {.Interval = 30}
            AddHandler tmr.Tick, AddressOf Tick
            tmr.Start()
            act()
            For i = 1 To 20
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Next
            tmr.Stop()
        End Using
        answers.Clear()
        If failure IsNot Nothing Then Throw New Exception("a dialog's answer failed", failure)
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal AndAlso f.Visible AndAlso showing.Add(f) Then
                AddHandler f.FormClosed, Sub() showing.Remove(f)
                Dim msg = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                If TypeOf f Is frmMessage Then
                    Seen.Add(CType(f, frmMessage).lblMessage.Text)
                Else
                    Seen.Add(If(msg Is Nothing, f.Name, CStr(msg.GetValue(f))))
                End If
                Dim act As Action(Of Form) = Nothing
                ' A busy timer does not tick again, so a new one answers the dialogs that this
                ' answer opens.
                Using inner As New Timer With {.Interval = 30}
                    AddHandler inner.Tick, AddressOf Tick
                    inner.Start()
                    Try
                        If answers.TryGetValue(f.GetType(), act) Then act(f) Else f.Close()
                    Catch ex As Exception
                        failure = If(failure, ex)
                        f.Close()
                    End Try
                End Using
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

    ''' <summary>A first start: no data folder, the notice ticked away and PASS registered.</summary>
    Public Function StartRegister() As frmMain
        If Directory.Exists(DataFolder) Then Directory.Delete(DataFolder, True)
        Answer(Of frmAlarm)(Sub(a)
                                a.chkMessage.Checked = True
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
