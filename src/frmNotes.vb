''' <summary>The capture's notes: saved between [Notes] and [Data] of the .rtl file.</summary>
Public Class frmNotes
    Inherits Form

    Friend WithEvents txtNotes As TextBox

    Public Sub New()
        txtNotes = New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill, .AcceptsReturn = True}
        Controls.Add(txtNotes)
        Text = "Notes"
    End Sub

End Class
