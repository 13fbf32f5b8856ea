' Maintains TDENETIM rows for the current KulKod and lets the SQL text stored in a row be run
' against the same database. Liste fills the first grid. Double-clicking a row calls Eski, which
' copies that row into the editors, and btnKaydet inserts or updates from the editors before
' calling Liste again. Every database method shares the one connection Baglan and closes it first
' if it is open. Bekle marks unsaved edits: the editors' change handlers set it, and Yeni, Eski
' and a successful save clear it after filling the editors.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports ObredexCommon.Obredex.Editors
Imports ObredexCommon.Obredex
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports ObredexCommon.Obredex.Views

Public Class FrmTanim
    ''' <summary>
    ''' Each catch block in the form passes its exception to Msg.Hata, and each confirmation goes
    ''' through Msg.Sor, with only DialogResult.OK letting the action continue.
    ''' </summary>
    Dim Msg As ObredexCommon.Obredex.Editors.Messages = New ObredexCommon.Obredex.Editors.Messages(My.Application.Info.AssemblyName)
    ''' <summary>
    ''' A single connection serves every query. Each method closes it if it is open before
    ''' reopening, so a call can start even when an earlier call failed and left it open.
    ''' </summary>
    Dim Baglan As New SqlClient.SqlConnection
    ''' <summary>
    ''' Is True once a user edit has not been saved. A double-click consults it before the editors
    ''' are overwritten.
    ''' </summary>
    Dim Bekle As Boolean = False
    Public Sub New(ConnectionString As String)
        InitializeComponent()
        Baglan.ConnectionString = ConnectionString

        ' Liste filters on KulKod and the save writes it, so every record shown or saved here
        ' belongs to this value. When nothing has set it, the trimmed machine name is used.
        If ObredexCommon.Islemler.KulKod Is Nothing Then
            ObredexCommon.Islemler.KulKod = My.Computer.Name.Trim
        End If

    End Sub
    Private Sub FrmTanim_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' No record is loaded yet, so Sil starts by the same rule that follows txtId.
            txtId_TextChanged(txtId, EventArgs.Empty)
            Liste()
            'gelen denetimlerden herhangi biri çalıştırılınca alacağımız sonuçların görsel yapısı.
            Dim obredex As New ObredexCommon.Obredex.Views.Grid(GridView2)
            obredex.Indicator()
            ' The first grid shows only its rows, with a fixed indicator width of 45.
            GridView1.OptionsView.ShowColumnHeaders = False
            GridView1.IndicatorWidth = 45
            Dim tfongrid As New ObredexCommon.Obredex.Views.Grid(GridView1)
            tfongrid.Indicator()
            GridView2.BestFitColumns()
        Catch ex As Exception

            Msg.Hata(ex)

        End Try
    End Sub
    Public Sub Liste()
        Try
            ' Closing first guarantees that Open is called on a closed connection.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
            cmd.Connection = Baglan
            cmd.CommandText = "select * from TDENETIM WHERE DENKULKOD=@KulKod"
            cmd.Parameters.AddWithValue("@KulKod", ObredexCommon.Islemler.KulKod)
            Dim Ds As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(cmd)
            Dim Dt As DataTable = New DataTable
            Ds.Fill(Dt)
            ' The DataTable holds every TDENETIM column. The grid's layout decides which columns
            ' are visible.
            GridControl1.DataSource = Dt
            If Baglan.State = ConnectionState.Open Then Baglan.Close()

        Catch ex As Exception

            Msg.Hata(ex)

        End Try
    End Sub
    Public Sub Yeni()
        Try
            ' Setting these editors raises their TextChanged handlers, which set Bekle to True.
            ' Clearing txtId also disables btnSil. That is why Bekle is reset last.
            txtId.Text = ""
            txtAciklama.Text = ""
            txtBaslik.Text = ""
            txtSorgu.Text = ""
            txtSure.EditValue = 1
            ' -1 leaves no warning selected, so a save stores an empty DENUYARI.
            txtuyari.SelectedIndex = -1
            GridControl2.DataSource = ""
            ' Removing the old result columns lets the next run build its columns from the new
            ' result's schema.
            GridView2.Columns.Clear()
            chkDurum.IsOn = True
            txtBaslik.Focus()
            Bekle = False

        Catch ex As Exception

            Msg.Hata(ex)

        End Try
    End Sub
    ''' <summary>
    ''' İlgli veri hafızaya alınır.
    ''' Sorgular çalıştırılmaz yani böyle bir işlev yoktur.
    ''' </summary>
    Public Sub Eski(RefNo As Integer)
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
            cmd.Connection = Baglan
            cmd.CommandText = "select top 1 * from TDENETIM WHERE DENID='" & RefNo & "'"
            Dim Dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            ' When no row matches, the editors keep their current contents and Bekle is left
            ' unchanged.
            If Dr.Read Then
                txtId.Text = RefNo
                txtAciklama.Text = Dr("DENACIKLAMA").ToString.Trim
                txtBaslik.Text = Dr("DENBASLIK").ToString.Trim
                txtSorgu.Text = Dr("DENSORGU").ToString.Trim
                ' An empty or non-numeric DENSURE makes CInt throw. Because the reader is still
                ' open, the exception goes to the catch block before Bekle is reset.
                txtSure.EditValue = CInt(Dr("DENSURE").ToString.Trim)
                txtuyari.SelectedItem = Dr("DENUYARI").ToString.Trim
                ' Relies on VB's implicit string-to-Boolean conversion, so the stored value must
                ' read as True or False.
                chkDurum.IsOn = Dr("DENDURUMU").ToString.Trim
                txtBaslik.Focus()
                Dr.Close()
                ' Filling the editors above fired their change handlers, so the flag is cleared
                ' only after all of them have been set.
                Bekle = False
            Else
                Dr.Close()
            End If
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub


    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        Try
            ' A negative handle means no data row is focused, for example on an empty grid.
            If Not GridView1.FocusedRowHandle < 0 Then
                Dim RefNo As Integer = GridView1.GetFocusedRowCellValue("DENID").ToString
                ' With unsaved edits, loading goes ahead only when the user answers OK. The
                ' pending edits are then replaced.
                If Bekle Then
                    If Msg.Sor(Msg.AskAdd, True) = DialogResult.OK Then
                    Else
                        Exit Sub
                    End If
                End If
                Eski(RefNo)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub


    ''' <summary>
    ''' One handler covers every editable field. txtId is left out, so assigning an id in code never
    ''' marks the form as changed.
    ''' </summary>
    Private Sub txtBaslik_TextChanged(sender As Object, e As EventArgs) Handles txtBaslik.TextChanged, txtAciklama.TextChanged, txtSorgu.TextChanged, txtSure.TextChanged, txtuyari.TextChanged
        Try
            Bekle = True
        Catch
        End Try
    End Sub
    Private Sub chkDurum_Toggled(sender As Object, e As EventArgs) Handles chkDurum.Toggled
        Try
            Bekle = True
        Catch
        End Try
    End Sub

    Private Sub txtId_TextChanged(sender As Object, e As EventArgs) Handles txtId.TextChanged
        Try
            ' An empty id or 0 means the record has not been saved yet, so there is nothing to
            ' delete. Once a save assigns an id such as 17, the button is enabled.
            If txtId.Text.Trim = "" Or txtId.Text.Trim = "0" Then
                btnSil.Enabled = False
            Else
                btnSil.Enabled = True
            End If
        Catch
        End Try
    End Sub

    Private Sub txtara_TextChanged(sender As Object, e As EventArgs) Handles txtara.TextChanged
        Try
            ' Filters the list by title on every keystroke. For example, typing "stok" keeps only
            ' the rows whose DENBASLIK contains that text.
            GridView1.SetAutoFilterValue(GridView1.Columns("DENBASLIK"), txtara.Text, DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains)
        Catch
        End Try
    End Sub
    Private Sub txtara_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtara.ButtonClick
        Try
            ' Clearing the text fires txtara_TextChanged, which reapplies the filter with the
            ' empty text.
            txtara.Text = ""
        Catch
        End Try
    End Sub


    Private Sub GroupControl5_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles GroupControl5.CustomButtonClick
        Try
            ' Hands the result grid and the group's caption to ObredexForms.FrmExport, which is
            ' shown modally.
            Dim FormSonuc As ObredexForms.FrmExport = New ObredexForms.FrmExport(GridView2, GroupControl5.Text)
            FormSonuc.ShowDialog()
        Catch ex As Exception

            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Try
            ' With no query text there is nothing to run, and the previous result stays on screen.
            If txtSorgu.Text.Trim = "" Then
                Exit Sub
            End If
            ' Filters left from an earlier result are cleared so that they cannot hide rows of the
            ' new one.
            GridView2.ClearColumnsFilter()
            GridView2.ClearFindFilter()
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
            cmd.Connection = Baglan
            ' Only the text outside quotes is uppercased, so text literals keep their case; the
            ' invariant culture keeps i as I on a Turkish system.
            cmd.CommandText = String.Join("'", txtSorgu.Text.Trim.Split("'"c).Select(Function(Parca, i) If(i Mod 2 = 0, Parca.ToUpperInvariant, Parca)))
            Dim Ds As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(cmd)
            Dim Dt As DataTable = New DataTable
            Ds.Fill(Dt)

            If GridView2.Columns.Count > 0 Then
                GridView2.Columns.Clear()
            End If
            GridControl2.DataSource = Dt
            If Baglan.State = ConnectionState.Open Then Baglan.Close()

            'Görsel biçimlendirme yapılıyor.
            Dim lblIndicator As New Label With {.Text = Dt.Rows.Count.ToString()}
            ' The indicator is sized from the rendered width of the row count. For example, 1234
            ' rows gives twice the width of the text "1234", so the row numbers fit.
            GridView2.IndicatorWidth = lblIndicator.PreferredSize.Width * 2
            If GridView2.Columns.Count > 0 Then
                ' A count summary on the first column shows the number of rows with group
                ' separators. 1234 is shown as 1,234 in cultures that use a comma.
                GridView2.Columns(0).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
                GridView2.Columns(0).SummaryItem.DisplayFormat = "{0:n0}"
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Try
            Dim Saver As SaveFileDialog = New SaveFileDialog()
            Saver.Filter = "Metin Dosyaları (*.txt)|*.txt|SQL Dosyaları (*.sql)|*.sql|Tüm Dosyalar (*.*)|*.*"
            ' FilterIndex is 1-based, so 2 preselects the SQL filter.
            Saver.FilterIndex = 2
            Saver.RestoreDirectory = True
            Saver.FileName = "Sonuçlar"
            If Saver.ShowDialog() = DialogResult.OK Then
                ' The final False overwrites an existing file instead of appending to it.
                My.Computer.FileSystem.WriteAllText(Saver.FileName, txtSorgu.Text.Trim, False)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Try
            Dim Opener As OpenFileDialog = New OpenFileDialog()
            Opener.Filter = "Metin Dosyaları (*.txt)|*.txt|SQL Dosyaları (*.sql)|*.sql|Tüm Dosyalar (*.*)|*.*"
            Opener.FilterIndex = 2
            If Opener.ShowDialog() = DialogResult.OK Then
                ' Replacing the query text fires the TextChanged handler, so a loaded file counts
                ' as an unsaved edit.
                txtSorgu.Text = My.Computer.FileSystem.ReadAllText(Opener.FileName, System.Text.Encoding.Default)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Try
            ' An empty box is left alone without a prompt. Clearing a non-empty box marks the form
            ' as changed through TextChanged.
            If txtSorgu.Text.Trim <> "" Then
                If Msg.Sor("Sorgu Ekranını Temizlemek İstediğinizden Emin misiniz ...", True) = DialogResult.OK Then
                    txtSorgu.Text = ""
                Else
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub btnSil_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSil.ItemClick
        Try
            ' btnSil is enabled only when txtId holds a saved id, so the delete targets the loaded
            ' record.
            If Msg.Sor(Msg.AskDelete, True) = DialogResult.OK Then
            Else
                Exit Sub
            End If

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
            cmd.Connection = Baglan
            cmd.CommandText = "delete FROM TDENETIM WHERE DENID=@DENID"
            cmd.Parameters.AddWithValue("@DENID", txtId.Text.Trim)
            ' The connection is left open here. The close-before-open step in Liste handles that.
            cmd.ExecuteNonQuery()
            ' Yeni clears the editors and txtId, which disables btnSil again, before Liste
            ' refreshes the list without the deleted row.
            Yeni()
            Msg.Mesaj(Msg.Deleted, False)
            Liste()

        Catch ex As Exception

            Msg.Hata(ex)

        End Try
    End Sub
    Private Sub btnKaydet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKaydet.ItemClick
        Try
            ' A title and a query are both required. Without them the method returns silently,
            ' without a prompt.
            If txtBaslik.Text.Trim = "" Then
                Exit Sub
            End If
            If txtSorgu.Text.Trim = "" Then
                Exit Sub
            End If
            If Msg.Sor(Msg.AskSave, False) = DialogResult.OK Then
            Else
                Exit Sub
            End If
            If txtSure.EditValue Is Nothing Then
                txtSure.EditValue = 1
            End If
            ' The duration is forced to be at least 1. For example, -3 or 0 is saved as 1.
            Dim VarSure As Integer = txtSure.EditValue
            If VarSure <= 0 Then
                VarSure = 1
            End If
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
            cmd.Connection = Baglan
            If cmd.Parameters.Count > 0 Then cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@obredexSRG", txtSorgu.Text.Trim)
            ' An empty id means a new record. Any other text must be numeric, or CInt throws and
            ' the save goes to the catch block.
            Dim RefNo As Integer = If(txtId.Text.Trim = "", 0, CInt(txtId.Text.Trim))
            Dim Durum As Boolean = chkDurum.IsOn
            ' With no warning selected, an empty string is stored.
            Dim Uyari As String = If(txtuyari.SelectedItem Is Nothing, "", txtuyari.SelectedItem.ToString)
            cmd.Parameters.AddWithValue("@Uyari", Uyari)
            cmd.Parameters.AddWithValue("@Baslik", txtBaslik.Text.Trim)
            cmd.Parameters.AddWithValue("@Aciklama", txtAciklama.Text.Trim)
            cmd.Parameters.AddWithValue("@KulKod", ObredexCommon.Islemler.KulKod)
            ' SCOPE_IDENTITY returns the identity generated by this INSERT. It is converted to an
            ' Integer and becomes the record's id.
            If RefNo = 0 Then
                cmd.CommandText = "INSERT INTO TDENETIM([DENDURUMU],
[DENUYARI], [DENSURE], [DENBASLIK], [DENACIKLAMA], [DENSORGU],DENKULKOD)
VALUES('" & Durum & "',@Uyari,'" & VarSure & "',@Baslik,
@Aciklama,@obredexSRG,@KulKod)
SELECT SCOPE_IDENTITY()"
                RefNo = cmd.ExecuteScalar
            Else
                cmd.CommandText = "UPDATE TDENETIM SET [DENDURUMU]='" & Durum & "',
[DENUYARI]=@Uyari, [DENSURE]='" & VarSure & "',
[DENBASLIK]=@Baslik, [DENACIKLAMA]=@Aciklama,
[DENSORGU]=@obredexSRG,DENKULKOD=@KulKod
WHERE DENID='" & RefNo & "'"
                cmd.ExecuteNonQuery()

            End If
            ' Showing the id makes the next save an update, and txtId_TextChanged enables btnSil.
            txtId.Text = RefNo

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Mesaj(Msg.Saved, False)
            ' Bekle is cleared only after the write and the message, so a failed save leaves the
            ' edits marked as unsaved.
            Bekle = False
            Liste()

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub btnYeni_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeni.ItemClick
        Try
            ' Bekle is not checked here, so any unsaved edits are discarded without a prompt.
            Yeni()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub btnKapat_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKapat.ItemClick
        Try
            Me.Close()
        Catch
        End Try
    End Sub

End Class
