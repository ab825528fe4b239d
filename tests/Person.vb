Imports System.Reflection

' What a person does to Form1 that a control offers no public call for: a click on a label, a key
' typed into a control, an answer to the next modal dialog (message box, file, colour or font).
Module Person
    Private ReadOnly Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    Sub Click(c As Control)
        GetType(Control).GetMethod("OnClick", Hidden).Invoke(c, {EventArgs.Empty})
    End Sub

    Sub Press(c As Control, keys As Keys)
        GetType(Control).GetMethod("OnKeyDown", Hidden).Invoke(c, {New KeyEventArgs(keys)})
    End Sub

    Function TypeChar(c As Control, ch As Char) As Boolean
        Dim e As New KeyPressEventArgs(ch)
        GetType(Control).GetMethod("OnKeyPress", Hidden).Invoke(c, {e})
        Return e.Handled
    End Function

    ' Waits, inside the dialog's own message loop, for a modal window that has the button named,
    ' lets fill act on it, then presses the button. The timer is still Enabled while no such
    ' dialog has been seen.
    Function Answer(button As String, Optional fill As Action(Of Form) = Nothing) As Timer
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each d As Form In Application.OpenForms
                                   Dim b = d.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.Text = button AndAlso x.Visible)
                                   If d.Modal AndAlso b IsNot Nothing Then
                                       t.Stop()
                                       If fill IsNot Nothing Then fill(d)
                                       b.PerformClick()
                                       Return
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ' Shuts a dialog that no answer took within two ticks, so that a test that did not expect it
    ' fails instead of waiting.
    Function Guard() As Timer
        Dim seen As Form = Nothing
        Dim t As New Timer With {.Interval = 2000}
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal)
                               If d IsNot Nothing AndAlso d Is seen Then d.Close()
                               seen = d
                           End Sub
        t.Start()
        Return t
    End Function

    ' Types a path into a file dialog's name box and presses Save or Open.
    Function AnswerPath(button As String, path As String) As Timer
        Return Answer(button, Sub(d) d.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path)
    End Function
End Module
