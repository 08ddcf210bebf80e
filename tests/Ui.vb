Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test's steps the way the program runs them: on a UI thread of their own, with every
''' message box answered by a timer. Each test starts from the settings and counts a first start wrote.
''' </summary>
Public Module Ui
    ' The program's folder, where it keeps its files.
    Public ReadOnly Property AppDir As String = Path.GetDirectoryName(kzmain.LogFlName.Replace("\", "/"))
    Public Property Answer As MsgBoxResult = MsgBoxResult.Yes
    ' The captions and form names seen, in order.
    Public ReadOnly Seen As New List(Of String)
    ' Called each tick with each open form other than a message box, e.g. to press a button.
    Public OnForm As Action(Of Form)
    Private ReadOnly Saved As New Dictionary(Of String, Byte())
    Private ReadOnly Acted As New HashSet(Of Form)

    Public Sub Run(steps As Action)
        Dim err As Exception = Nothing
        Dim t As New Thread(Sub()
                                Dim tm As New System.Windows.Forms.Timer With {.Interval = 150}
                                AddHandler tm.Tick, AddressOf Tick
                                tm.Start()
                                Try
                                    steps()
                                Catch ex As Exception
                                    err = ex
                                End Try
                                tm.Stop()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        If Not t.Join(120000) Then Throw New TimeoutException()
        OnForm = Nothing
        Acted.Clear()
        Answer = MsgBoxResult.Yes
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible Then Continue For
            If f.GetType().Name.Contains("MessageBox") Then
                ' Mono's message box keeps its text in a field of its own.
                Dim txt = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Seen.Add(f.Text & ":" & If(txt Is Nothing, "", txt.GetValue(f)))
                Dim res As MsgBoxResult = Answer
                ' An OK-only box has no Yes or No button.
                If Not f.Controls.Cast(Of Control).Any(Function(c) c.Text = "Yes" Or c.Text = "No") Then res = MsgBoxResult.Ok
                f.DialogResult = CType(res, DialogResult)
            ElseIf OnForm IsNot Nothing AndAlso Not Acted.Contains(f) Then
                Acted.Add(f)
                Seen.Add(f.Name)
                Dim act = OnForm
                Later(Sub() act(f))
            End If
        Next
    End Sub

    ''' <summary>
    ''' The files of a first start, made once and put back before each test.
    ''' </summary>
    Public Sub Fresh()
        Dim names = {"KANKYOU.REC", "KAKURITU.REC", "drmwork.bmp", "drmwork2.bmp"}
        If Saved.Count = 0 Then
            File.Delete(Path.Combine(AppDir, "KANKYOU.REC"))
            OnForm = AddressOf PressCreate
            Run(Sub()
                    kzmain.Kind = 6
                    kzmain.DataInit()
                    kzmain.CL_KEISAN_SOK()
                    kzmain.KanriInit()
                    kzmain.DataInit()
                    kzmain.CL_KEISAN_SOK()
                    kzmain.DataSet()
                End Sub)
            For Each n In names
                Saved(n) = File.ReadAllBytes(Path.Combine(AppDir, n))
            Next
        End If
        For Each n In names
            File.WriteAllBytes(Path.Combine(AppDir, n), Saved(n))
        Next
        File.Delete(Path.Combine(AppDir, "kuziralog.dat"))
        File.Delete(Path.Combine(AppDir, "KANRI.REC"))
        Seen.Clear()
        Run(Sub()
                kzmain.KanriRead()
                kzmain.DataRead()
            End Sub)
    End Sub

    ' Runs a step from the message loop a moment later, so that a dialog it opens holds up nothing.
    Public Sub Later(stepNow As Action)
        Dim tm As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                tm.Dispose()
                                stepNow()
                            End Sub
        tm.Start()
    End Sub

    ' Presses 作成 on the drum dialog of the first start.
    Public Sub PressCreate(f As Form)
        If TypeOf f Is kkk_gamset2 Then CType(f, kkk_gamset2).CmdUpd.PerformClick()
    End Sub

    ''' <summary>Shows a dialog as the menu does; act runs on it once it is up, then it is closed.</summary>
    Public Sub Dialog(f As Form, act As Action)
        Run(Sub()
                ' Acted on and closed from the dialog's own loop, as a user would.
                AddHandler f.Shown, Sub() Later(Sub()
                                                    act()
                                                    If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                                                End Sub)
                f.ShowDialog()
            End Sub)
    End Sub
End Module
