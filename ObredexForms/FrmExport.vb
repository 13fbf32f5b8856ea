''' <summary>
''' Writes the rows shown in a GridView to a file, in one of the formats the view writes. The save
''' box offers the caption as the file name; Cancel there writes nothing.
''' </summary>
Public Class FrmExport
    Inherits XtraForm
    Private ReadOnly View As GridView
    Private ReadOnly Baslik As String

    Public Sub New(View As GridView, Baslik As String)
        Me.View = View
        Me.Baslik = Baslik
        Text = "Dışa Ver - " & Baslik
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MinimizeBox = False
        MaximizeBox = False
        ClientSize = New Size(290, 50)
        For Each Bicim As String In {"CSV", "HTML", "İptal"}
            Dim Dugme As New Button With {.Text = Bicim, .Location = New Point(10 + Controls.Count * 92, 12), .Width = 84}
            AddHandler Dugme.Click, AddressOf Dugme_Click
            Controls.Add(Dugme)
        Next
        CancelButton = CType(Controls(2), Button)
    End Sub

    Private Sub Dugme_Click(sender As Object, e As EventArgs)
        If sender Is CancelButton Then
            Close()
            Exit Sub
        End If
        Dim Bicim As String = CType(sender, Button).Text
        Dim Uzanti As String = Bicim.ToLowerInvariant
        Using Saver As New SaveFileDialog With {.FileName = Baslik, .Filter = Bicim & " Dosyaları (*." & Uzanti & ")|*." & Uzanti, .RestoreDirectory = True}
            If Saver.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            If Bicim = "CSV" Then View.ExportToCsv(Saver.FileName) Else View.ExportToHtml(Saver.FileName)
        End Using
        DialogResult = DialogResult.OK
    End Sub
End Class
