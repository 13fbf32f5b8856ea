Namespace Obredex.Editors
    ''' <summary>
    ''' The program's message boxes, captioned with the name given to the constructor. The Boolean
    ''' of Sor and Mesaj marks a warning (True) against a plain question or information (False).
    ''' </summary>
    Public Class Messages
        Public ReadOnly AskAdd As String = "Kaydedilmemiş değişiklikler var. Yine de başka bir kayıt açılsın mı?"
        Public ReadOnly AskSave As String = "Kaydı kaydetmek istediğinizden emin misiniz?"
        Public ReadOnly AskDelete As String = "Kaydı silmek istediğinizden emin misiniz?"
        Public ReadOnly Saved As String = "Kayıt kaydedildi."
        Public ReadOnly Deleted As String = "Kayıt silindi."
        Private ReadOnly Baslik As String

        Public Sub New(Baslik As String)
            Me.Baslik = Baslik
        End Sub

        Public Sub Hata(ex As Exception)
            MessageBox.Show(ex.Message, Baslik, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        Public Function Sor(Metin As String, Uyari As Boolean) As DialogResult
            Return MessageBox.Show(Metin, Baslik, MessageBoxButtons.OKCancel, If(Uyari, MessageBoxIcon.Warning, MessageBoxIcon.Question))
        End Function

        Public Sub Mesaj(Metin As String, Uyari As Boolean)
            MessageBox.Show(Metin, Baslik, MessageBoxButtons.OK, If(Uyari, MessageBoxIcon.Warning, MessageBoxIcon.Information))
        End Sub
    End Class
End Namespace
