''' <summary>
''' The editor as its own Sub Main starts it, on a thread of its own, once for all tests; and what
''' a user does with it: clicking its controls and answering its message boxes.
''' </summary>
Public Module Editor

    Dim runningform As Form

    Public ReadOnly Property Folder As String
        Get
            Return AppDomain.CurrentDomain.BaseDirectory
        End Get
    End Property

    Public ReadOnly Property MainForm As Form
        Get
            If runningform Is Nothing Then
                Dim ui As New Threading.Thread(Sub() GetType(Dynamic_Theme_Creator_V2.Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}}))
                ui.SetApartmentState(Threading.ApartmentState.STA)
                ui.IsBackground = True
                ui.Start()
                Dim waited As Integer
                For waited = 0 To 600
                    If Application.OpenForms.Count > 0 Then Exit For
                    Threading.Thread.Sleep(100)
                Next
                runningform = Application.OpenForms(0)
            End If
            Return runningform
        End Get
    End Property

    ' Runs f on the editor's thread.
    Public Function OnUi(Of T)(ByVal f As Func(Of T)) As T
        Return CType(MainForm.Invoke(f), T)
    End Function

    Public Function Find(ByVal owner As Form, ByVal name As String) As Control
        Return owner.Controls.Find(name, True)(0)
    End Function

    Public Sub SelectTab(ByVal tab As String)
        OnUi(Function()
                 Dim tabs As TabControl = CType(Find(MainForm, "TabControl1"), TabControl)
                 tabs.SelectedTab = tabs.TabPages.Cast(Of TabPage)().First(Function(p) p.Text = tab)
                 Return True
             End Function)
    End Sub

    ' Clicks without waiting, since the click may open a message box.
    Public Sub Click(ByVal owner As Form, ByVal name As String)
        MainForm.BeginInvoke(New Action(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Find(owner, name), New Object() {EventArgs.Empty})))
    End Sub

    ' The first open form whose type has this name, waiting for it.
    Public Function WaitForForm(ByVal typename As String) As Form
        Dim waited As Integer
        For waited = 0 To 1200
            Dim found As Form = OnUi(Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = typename))
            If found IsNot Nothing Then Return found
            Threading.Thread.Sleep(100)
        Next
        Throw New TimeoutException("No " & typename)
    End Function

    ' Waits for the next message box, closes it and returns its text.
    Public Function CloseMessage() As String
        Dim box As Form = WaitForForm("MessageBoxForm")
        Dim message As String = OnUi(Function()
                        Dim text As String = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                        box.Close()
                        Return text
                    End Function)
        Dim waited As Integer
        For waited = 0 To 100
            If Not OnUi(Function() Application.OpenForms.Cast(Of Form)().Contains(box)) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return message
    End Function

End Module
