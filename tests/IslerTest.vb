''' <summary>
''' One test for each job of the window, then the rules and error paths those jobs rest on.
''' Each test starts on an empty TDENETIM.
''' </summary>
Public Class IslerTest
    ''' <summary>
    ''' Supplies the expected prompt texts, which the tests compare with the messages the window
    ''' records.
    ''' </summary>
    Private Shared ReadOnly Msg As New ObredexCommon.Obredex.Editors.Messages("")

    Public Sub New()
        ' xUnit builds a new instance for each test, so this delete runs before every test and no
        ' test sees another's rows.
        Ekran.Sql("DELETE FROM TDENETIM")
    End Sub

    Private Shared Function Dosya(Uzanti As String) As String
        ' A new GUID per call gives every test its own temp file, so runs never share or overwrite
        ' one.
        Return Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString & Uzanti)
    End Function

    <Fact>
    Public Sub Baslangic_listede_yalniz_bu_makinenin_tanimlari_numarali()
        Ekran.Ekle("Bir")
        ' The second argument gives this row another machine code, and the test expects the window
        ' to hide it.
        Ekran.Ekle("Başka makine", "BASKA-MAKINE")
        Ekran.Ekle("İki")
        Using e As New Ekran
            Assert.Equal({"Bir", "İki"}, e.Satirlar("GridControl1", "DENBASLIK"))
            ' Row headers are numbered by position after filtering, so the hidden row leaves no
            ' gap: the result is 1 and 2, not 1 and 3.
            Assert.Equal({"1", "2"}, From r As DataGridViewRow In e.Tablo("GridControl1").Rows Select CStr(r.HeaderCell.Value))
        End Using
    End Sub

    <Fact>
    Public Sub Arama_basliga_gore_suzer_ve_dugmesi_temizler()
        Ekran.Ekle("Alfa")
        Ekran.Ekle("Beta")
        Ekran.Ekle("Kalfa")
        Using e As New Ekran
            Dim Ara = e.Kontrol(Of ButtonEdit)("txtara")
            ' The uppercase "ALF" matches "Alfa" and "Kalfa", so the filter ignores case and
            ' matches anywhere in the title, not only at the start.
            Ara.Text = "ALF"
            Assert.Equal({"Alfa", "Kalfa"}, e.Satirlar("GridControl1", "DENBASLIK"))
            ' The clear button is the only Button inside the search box, and pressing it brings
            ' back all three rows.
            Ara.Controls.OfType(Of Button).Single.PerformClick()
            Assert.Equal("", Ara.Text)
            Assert.Equal(3, e.Satirlar("GridControl1", "DENBASLIK").Length)
        End Using
    End Sub

    <Fact>
    Public Sub Cift_tiklama_kaydi_acar()
        Ekran.Ekle("Alfa", Sorgu:="SELECT DENID FROM TDENETIM")
        Using e As New Ekran
            e.CiftTikla(0)
            Assert.Equal("Alfa", e.Kontrol(Of TextEdit)("txtBaslik").Text)
            ' The description, the duration of 5 and the off switch are values the test expects on
            ' the record added above.
            Assert.Equal("Açıklama Alfa", e.Kontrol(Of TextEdit)("txtAciklama").Text)
            Assert.Equal("SELECT DENID FROM TDENETIM", e.Kontrol(Of MemoEdit)("txtSorgu").Text)
            Assert.Equal(5, e.Kontrol(Of TextEdit)("txtSure").EditValue)
            Assert.False(e.Kontrol(Of ToggleSwitch)("chkDurum").IsOn)
            Assert.True(e.Dugme("Sil").Enabled)
            Assert.Empty(e.Mesajlar)
            ' Reflection reads the form's private connection to check that loading a record leaves
            ' it closed.
            Assert.Equal(ConnectionState.Closed, CType(e.Form.GetType.GetField("Baglan", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(e.Form), SqlClient.SqlConnection).State)
        End Using
    End Sub

    <Fact>
    Public Sub Kaydedilmemis_degisiklikte_once_sorar_Iptal_korur_Tamam_acar()
        Ekran.Ekle("Alfa")
        Ekran.Ekle("Beta")
        Using e As New Ekran
            e.CiftTikla(0)
            e.Kontrol(Of TextEdit)("txtBaslik").Text = "Değişti"
            ' Answering Cancel to the unsaved-changes prompt must keep the edited title and skip
            ' loading row 1.
            e.CiftTikla(1, "Cancel")
            Assert.Equal({Msg.AskAdd}, e.Mesajlar)
            Assert.Equal("Değişti", e.Kontrol(Of TextEdit)("txtBaslik").Text)
            e.CiftTikla(1, "OK")
            Assert.Equal("Beta", e.Kontrol(Of TextEdit)("txtBaslik").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Yeni_editorleri_ve_sonuclari_bosaltir()
        Ekran.Ekle("Alfa")
        Using e As New Ekran
            e.CiftTikla(0)
            ' Running the query first fills the results grid, so the next step can show that Yeni
            ' empties it.
            e.Tus(Keys.F5)
            Assert.Equal(1, e.Gorunum("GridControl2").RowCount)
            e.Tikla("Yeni")
            Assert.Equal("", e.Kontrol(Of TextEdit)("txtBaslik").Text)
            Assert.Equal("", e.Kontrol(Of MemoEdit)("txtSorgu").Text)
            ' A new record defaults to a duration of 1 and an active switch.
            Assert.Equal(1, e.Kontrol(Of TextEdit)("txtSure").EditValue)
            Assert.True(e.Kontrol(Of ToggleSwitch)("chkDurum").IsOn)
            Assert.Equal(0, e.Gorunum("GridControl2").RowCount)
            Assert.Equal(0, e.Gorunum("GridControl2").Columns.Count)
            Assert.False(e.Dugme("Sil").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Kaydet_ekler_sonra_ayni_kaydi_gunceller()
        Using e As New Ekran
            e.Kontrol(Of TextEdit)("txtBaslik").Text = "Yeni denetim"
            e.Kontrol(Of MemoEdit)("txtSorgu").Text = "SELECT 1"
            ' F2 saves, and the two answers go to the save question and then to the saved notice.
            e.Tus(Keys.F2, "OK", "OK")
            Assert.Equal({Msg.AskSave, Msg.Saved}, e.Mesajlar)
            Dim Satir = Ekran.Sql("SELECT * FROM TDENETIM").Rows.Cast(Of DataRow).Single
            ' The new row takes the default duration 1, an active status and the current machine
            ' code.
            Assert.Equal({"Yeni denetim", "SELECT 1", "1", "True", Ekran.Kod}, {"DENBASLIK", "DENSORGU", "DENSURE", "DENDURUMU", "DENKULKOD"}.Select(Function(a) Satir(a).ToString))
            Assert.Equal({"Yeni denetim"}, e.Satirlar("GridControl1", "DENBASLIK"))
            Assert.True(e.Dugme("Sil").Enabled)
            e.Kontrol(Of TextEdit)("txtBaslik").Text = "Adı değişti"
            e.Kontrol(Of ToggleSwitch)("chkDurum").IsOn = False
            ' After the second save the table still holds a single row, so saving an opened record
            ' updates it rather than inserting.
            e.Tikla("Kaydet", "OK", "OK")
            Satir = Ekran.Sql("SELECT * FROM TDENETIM").Rows.Cast(Of DataRow).Single
            Assert.Equal({"Adı değişti", "False"}, {Satir("DENBASLIK").ToString, Satir("DENDURUMU").ToString})
        End Using
    End Sub

    <Fact>
    Public Sub Kaydet_bos_baslik_ya_da_sorguyla_kaydetmez_Iptal_kaydetmez_sifir_sure_1_olur()
        Using e As New Ekran
            e.Kontrol(Of MemoEdit)("txtSorgu").Text = "SELECT 1"
            ' The title is still empty, so nothing is saved and no question is asked.
            e.Tus(Keys.F2)
            e.Kontrol(Of TextEdit)("txtBaslik").Text = "Başlık"
            ' A query of only whitespace counts as empty.
            e.Kontrol(Of MemoEdit)("txtSorgu").Text = " "
            e.Tus(Keys.F2)
            Assert.Empty(e.Mesajlar)
            e.Kontrol(Of MemoEdit)("txtSorgu").Text = "SELECT 1"
            ' Cancel at the save question must leave the table empty.
            e.Tus(Keys.F2, "Cancel")
            Assert.Equal(0, Ekran.Sql("SELECT * FROM TDENETIM").Rows.Count)
            e.Kontrol(Of TextEdit)("txtSure").EditValue = 0
            ' A duration of 0 goes to the database as 1.
            e.Tus(Keys.F2, "OK", "OK")
            Assert.Equal(1, Ekran.Sql("SELECT DENSURE FROM TDENETIM").Rows(0)(0))
        End Using
    End Sub

    <Fact>
    Public Sub Sil_sorar_Tamam_siler_Iptal_silmez()
        Ekran.Ekle("Alfa")
        Using e As New Ekran
            e.CiftTikla(0)
            e.Tikla("Sil", "Cancel")
            Assert.Equal(1, Ekran.Sql("SELECT * FROM TDENETIM").Rows.Count)
            e.Tikla("Sil", "OK", "OK")
            ' Messages build up over the whole window: the cancelled delete question, then the
            ' accepted one and the deleted notice.
            Assert.Equal({Msg.AskDelete, Msg.AskDelete, Msg.Deleted}, e.Mesajlar)
            Assert.Equal(0, Ekran.Sql("SELECT * FROM TDENETIM").Rows.Count)
            Assert.Equal("", e.Kontrol(Of TextEdit)("txtBaslik").Text)
            Assert.Empty(e.Satirlar("GridControl1", "DENBASLIK"))
        End Using
    End Sub

    <Fact>
    Public Sub Sil_kayit_acilmadan_kapali()
        Ekran.Ekle("Alfa")
        Using e As New Ekran
            Assert.False(e.Dugme("Sil").Enabled)
            ' A disabled button gives no prompt and deletes nothing, even with answers ready.
            e.Tikla("Sil", "OK", "OK")
            Assert.Empty(e.Mesajlar)
            Assert.Equal(1, Ekran.Sql("SELECT * FROM TDENETIM").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Calistir_sonucu_sutunlar_ve_altbilgide_satir_sayisiyla_gosterir()
        Ekran.Ekle("Alfa")
        Ekran.Ekle("Beta")
        Ekran.Ekle("Gama")
        Ekran.Ekle("Şüphe")
        Ekran.Ekle("Döğüş")
        Ekran.Ekle("Çöp")
        Using e As New Ekran
            e.Tus(Keys.F5)
            ' Running with an empty query adds no result columns.
            Assert.Equal(0, e.Gorunum("GridControl2").Columns.Count)
            ' The query goes uppercased; text still compares case-insensitively, Turkish letters too.
            e.Kontrol(Of MemoEdit)("txtSorgu").Text = "select denbaslik, densure from tdenetim where denbaslik like '%a' or denbaslik = 'şüphe' or denbaslik like '%öğ%'"
            e.Tikla("F5 - Çalıştır")
            Dim Sonuc = e.Tablo("GridControl2")
            ' Headers come back uppercase because the query is sent uppercased.
            Assert.Equal({"DENBASLIK", "DENSURE"}, From c As DataGridViewColumn In Sonuc.Columns Select c.HeaderText)
            Assert.Equal({"Alfa", "Beta", "Gama", "Şüphe", "Döğüş"}, e.Satirlar("GridControl2", "DENBASLIK"))
            ' The footer label beside the grid holds the row count: Alfa, Beta and Gama match
            ' '%a', Şüphe matches by equality, Döğüş matches '%öğ%' and Çöp matches none, giving
            ' 5.
            Assert.Equal("5", Sonuc.Parent.Controls.OfType(Of Label).Single.Text.Trim)
            Assert.Empty(e.Mesajlar)
            ' Text literals keep their case, and a Turkish system does not turn i into İ.
            Dim Kultur = Threading.Thread.CurrentThread.CurrentCulture
            ' The Turkish culture is set only for this run and restored right after, so later
            ' steps and tests are not affected.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("tr-TR")
            e.Kontrol(Of MemoEdit)("txtSorgu").Text = "select 'Açık kayıt' as durum from tdenetim where denbaslik like 'alfa'"
            ' An OK answer is ready, yet the test expects no message at all.
            e.Tus(Keys.F5, "OK")
            Threading.Thread.CurrentThread.CurrentCulture = Kultur
            Assert.Empty(e.Mesajlar)
            Assert.Equal({"Açık kayıt"}, e.Satirlar("GridControl2", "DURUM"))
        End Using
    End Sub

    <Fact>
    Public Sub Hatali_sorgu_ve_veritabani_yoklugu_hata_gosterir_ekran_kullanilir_kalir()
        Using e As New Ekran
            e.Kontrol(Of MemoEdit)("txtSorgu").Text = "select * from yoktablo"
            e.Tus(Keys.F5, "OK")
            ' The error names the table in uppercase, which shows the query was uppercased before
            ' it was sent.
            Assert.Contains("YOKTABLO", e.Mesajlar.Single)
            e.Kontrol(Of MemoEdit)("txtSorgu").Text = "select 7 as yedi"
            ' After the error the same window still runs a valid query.
            e.Tus(Keys.F5)
            Assert.Equal({"7"}, e.Satirlar("GridControl2", "YEDI"))
        End Using
        ' Port 1 with a two-second timeout makes the connection fail quickly, and the OK answers
        ' the startup error.
        Using e As New Ekran("Data Source=127.0.0.1,1;User ID=sa;Password=x;Connect Timeout=2", "OK")
            Assert.Single(e.Mesajlar)
            Assert.True(e.Form.Visible)
            e.Kontrol(Of TextEdit)("txtBaslik").Text = "Alfa"
            e.Kontrol(Of MemoEdit)("txtSorgu").Text = "SELECT 1"
            e.Tus(Keys.F2, "OK", "OK")
            ' Three messages in all: the startup error, then the save question and one more after
            ' it.
            Assert.Equal(3, e.Mesajlar.Count)
            Assert.Equal(Msg.AskSave, e.Mesajlar(1))
        End Using
    End Sub

    <Fact>
    Public Sub Disa_Ver_gosterilen_sonucu_dosyaya_yazar()
        Ekran.Ekle("Alfa")
        Dim Yol = Dosya(".csv")
        Using e As New Ekran
            e.Kontrol(Of MemoEdit)("txtSorgu").Text = "select denbaslik from tdenetim"
            e.Tus(Keys.F5)
            ' Queues the answers for the dialogs that the export opens: the CSV choice, then the
            ' target path.
            e.Yanitla({"CSV", Yol})
            ' The export button is the only Button in this group box.
            e.Kontrol(Of GroupControl)("GroupControl5").Controls.OfType(Of Button).Single.PerformClick()
        End Using
        ' The file is read after the window is disposed, and it holds a header line followed by
        ' the row.
        Assert.Equal({"DENBASLIK", "Alfa"}, File.ReadAllLines(Yol))
    End Sub

    <Fact>
    Public Sub Farkli_Kaydet_sorguyu_dosyaya_yazar_Ac_dosyadan_okur()
        Dim Yol = Dosya(".sql")
        Using e As New Ekran
            e.Kontrol(Of MemoEdit)("txtSorgu").Text = "SELECT DENBASLIK" & vbCrLf & "FROM TDENETIM"
            e.Tikla("Farklı Kaydet", Yol)
            ' The line break is written to the file unchanged.
            Assert.Equal("SELECT DENBASLIK" & vbCrLf & "FROM TDENETIM", File.ReadAllText(Yol))
            ' Overwriting the file shows that Aç reads from disk and does not keep the earlier
            ' text.
            File.WriteAllText(Yol, "SELECT 42")
            e.Tikla("Aç", Yol)
            Assert.Equal("SELECT 42", e.Kontrol(Of MemoEdit)("txtSorgu").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Temizle_sorar_Tamam_bosaltir_bos_iken_sormaz()
        Using e As New Ekran
            Dim Sorgu = e.Kontrol(Of MemoEdit)("txtSorgu")
            Sorgu.Text = "SELECT 1"
            e.Tikla("Temizle", "Cancel")
            Assert.Equal("SELECT 1", Sorgu.Text)
            e.Tikla("Temizle", "OK")
            Assert.Equal("", Sorgu.Text)
            e.Tikla("Temizle")
            ' Clearing an already empty editor asks nothing, so only the two earlier questions are
            ' counted.
            Assert.Equal(2, e.Mesajlar.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Kapat_ve_Escape_pencereyi_kapatir()
        Using e As New Ekran
            e.Tikla("Kapat")
            ' Kapat hides the form, and the next block checks the same for Escape.
            Assert.False(e.Form.Visible)
        End Using
        Using e As New Ekran
            e.Tus(Keys.Escape)
            Assert.False(e.Form.Visible)
        End Using
    End Sub
End Class
