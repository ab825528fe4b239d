''' <summary>
''' A 30-pixel colour swatch docked to the left which, when clicked, applies its colour to the text
''' selected in the given RichTextBox.
''' </summary>
Public Class Couleurs
    Inherits Label

    Private couleur1 As Color
    Dim richb As RichTextBox
    Public Sub New(couleur As Color, rich As RichTextBox)
        couleur1 = couleur
        richb = rich

        Me.AutoSize = False
        Me.Size = New Size(30, 30)
        Me.Text = ""
        Me.BackColor = couleur1
        Me.Dock = DockStyle.Left
        Me.Cursor = Cursors.Hand

    End Sub

    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        ' With nothing selected, a click changes nothing, not even the colour for new typing.
        If richb.SelectionLength > 0 Then
            richb.SelectionColor = couleur1
        End If
    End Sub

End Class
