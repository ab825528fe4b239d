<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test opens Form1 the way My.Application does and acts on it as a person would.
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly f As New WelbeNix.Form1()

    Public Sub New()
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    <Fact>
    Sub StartShowsSwatchesAndSize()
        Assert.Equal(6, f.Panel1.Controls.OfType(Of WelbeNix.Couleurs)().Count())
        Assert.Equal("12", f.ComboBox1.Text)
        Assert.True(f.RichTextBox1.AcceptsTab)
    End Sub
End Class
