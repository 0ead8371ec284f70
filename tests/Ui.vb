Imports System.Reflection

''' <summary>
''' Drives the program's windows as a user would: shows them, answers their message boxes and
''' moves the mouse over their controls. Every form left open is closed after each test.
''' </summary>
Public MustInherit Class WindowTests
    Protected Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static

    <TearDown> Public Sub CloseForms()
        For Each form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Close()
            form.Dispose()
        Next
    End Sub

    Protected Shared Function Shown(Of T As Form)(ByVal form As T) As T
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' The text of the message box that the action shows, which is then closed; Nothing when the
    ''' action shows none.
    ''' </summary>
    Protected Shared Function MessageShownBy(ByVal action As Action) As String
        Dim text As String = Nothing
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                        text = CStr(box.GetType().GetField("msgbox_text", Hidden).GetValue(box))
                        box.Close()
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Return text
    End Function

    Protected Shared Function CloseButton(ByVal container As Control) As System.Windows.Forms.Button
        Return container.Controls.OfType(Of System.Windows.Forms.Button)().Single()
    End Function

    Protected Shared Sub Mouse(ByVal control As Control, ByVal eventName As String)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        GetType(Control).GetMethod("On" & eventName, Hidden).Invoke(control, {e})
    End Sub
End Class
