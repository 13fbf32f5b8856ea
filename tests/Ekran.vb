<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives FrmTanim as a user does, against the SQL Server stand-in (started once, on a new data
''' file with sql/TDENETIM.sql). Message boxes, the export dialog and file boxes are answered from
''' a timer with the queued answers: a button's text, or a path typed into a file box.
''' </summary>
Public Class Ekran
    Implements IDisposable
    ''' <summary>
    ''' Computed once per AppDomain by starting the server, so every Ekran and every Sql call shares
    ''' one server process and one data file.
    ''' </summary>
    Public Shared ReadOnly Baglanti As String = Sunucu()
    Public Shared ReadOnly Kod As String = Environment.MachineName
    Public ReadOnly Form As FrmTanim
    Public ReadOnly Mesajlar As New List(Of String)
    Private ReadOnly Yanitlar As New Queue(Of String)
    Private ReadOnly Yanitlanan As New List(Of Form)
    Private WithEvents Saat As New Timer With {.Interval = 50, .Enabled = True}

    Private Shared Function Sunucu() As String
        Dim Kok = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up parent folders from the test binaries until one holds sql/TDENETIM.sql, and
        ' uses that folder as the project root.
        Do Until File.Exists(Path.Combine(Kok, "sql/TDENETIM.sql"))
            Kok = Path.GetDirectoryName(Kok.TrimEnd("/"c))
        Loop
        ' A new file name each run makes the server create the database and run TDENETIM.sql, so
        ' tests start from that script's data.
        Dim Veri = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString & ".db")
        Dim Bilgi As New ProcessStartInfo("mono", $"{Kok}/stubs/SqlServer/bin/Debug/net48/SqlServer.exe 14331 {Veri} {Kok}/sql/TDENETIM.sql") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Dim Islem = Process.Start(Bilgi)
        ' Blocks until the server prints its listening line, so no connection is attempted before
        ' the port is open.
        Islem.StandardOutput.ReadLine()
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() Islem.Kill()
        Return "Data Source=127.0.0.1,14331;User ID=sa;Password=x"
    End Function

    Public Shared Function Sql(Metin As String, ParamArray Degerler As Object()) As DataTable
        Using Baglan As New SqlClient.SqlConnection(Baglanti), Komut As New SqlClient.SqlCommand(Metin, Baglan)
            For i = 0 To Degerler.Length - 1
                Komut.Parameters.AddWithValue("@p" & i, Degerler(i))
            Next
            Dim Tablo As New DataTable
            Call New SqlClient.SqlDataAdapter(Komut).Fill(Tablo)
            Return Tablo
        End Using
    End Function

    Public Shared Sub Ekle(Baslik As String, Optional KulKod As String = Nothing, Optional Sorgu As String = "SELECT 1")
        ' DENDURUMU is stored as False, and DENKULKOD falls back to this machine's name when
        ' KulKod is Nothing.
        Sql("INSERT INTO TDENETIM(DENBASLIK, DENACIKLAMA, DENSORGU, DENSURE, DENUYARI, DENDURUMU, DENKULKOD) VALUES(@p0, @p1, @p2, 5, '', @p3, @p4)",
            Baslik, "Açıklama " & Baslik, Sorgu, False, If(KulKod, Kod))
    End Sub

    Public Sub New(Optional Baglanti As String = Nothing, Optional Yanit As String = Nothing)
        ' Queued before the form is built and shown, so a box that opens during construction is
        ' answered too.
        If Yanit IsNot Nothing Then Yanitlar.Enqueue(Yanit)
        ' Mono's file box opens on the Desktop when the folder it remembers is gone; give it a real one.
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Path.GetTempPath)
        Form = New FrmTanim(If(Baglanti, Ekran.Baglanti))
        Form.Show()
        Application.DoEvents()
    End Sub

    Public Function Kontrol(Of T As Control)(Ad As String) As T
        Return CType(Form.Controls.Find(Ad, True).Single, T)
    End Function

    Public Function Gorunum(Grid As String) As GridView
        Return Kontrol(Of GridControl)(Grid).MainView
    End Function

    Public Function Tablo(Grid As String) As DataGridView
        Return Kontrol(Of GridControl)(Grid).Controls.OfType(Of DataGridView).Single
    End Function

    ''' <summary>The values of a field in the rows the grid shows.</summary>
    Public Function Satirlar(Grid As String, Alan As String) As String()
        Return (From r As DataGridViewRow In Tablo(Grid).Rows Select Deger = CType(r.DataBoundItem, DataRowView)(Alan).ToString).ToArray
    End Function

    Public Function Dugme(Yazi As String) As ToolStripItem
        ' Searches both dock controls; Single throws when no button or more than one has this
        ' text.
        Return (From d In {"StandaloneBarDockControl1", "StandaloneBarDockControl2"}, b As ToolStripItem In Kontrol(Of Control)(d).Controls.OfType(Of ToolStrip).Single.Items
                Where b.Text = Yazi Select b).Single
    End Function

    Public Sub Tikla(Yazi As String, ParamArray Yanit As String())
        Yanitla(Yanit)
        Dugme(Yazi).PerformClick()
        Application.DoEvents()
    End Sub

    Public Sub Tus(Tus As Keys, ParamArray Yanit As String())
        Yanitla(Yanit)
        ' ProcessCmdKey is called through reflection so that the form's key handling runs without
        ' keyboard focus.
        GetType(Form).GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, {New Message, Tus})
        Application.DoEvents()
    End Sub

    Public Sub CiftTikla(Satir As Integer, ParamArray Yanit As String())
        Yanitla(Yanit)
        ' The focused row must be set first, because the double-click handler acts on the focused
        ' row.
        Gorunum("GridControl1").FocusedRowHandle = Satir
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Tablo("GridControl1"), {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    Public Sub Yanitla(Yanit As String())
        Array.ForEach(Yanit, AddressOf Yanitlar.Enqueue)
    End Sub

    Private Shared Function Tumu(Ust As Control) As IEnumerable(Of Control)
        Return Ust.Controls.Cast(Of Control).SelectMany(Function(c) Tumu(c).Concat({c}))
    End Function

    Private Sub Saat_Tick(sender As Object, e As EventArgs) Handles Saat.Tick
        ' Picks the newest open form other than the main one that has not been answered yet.
        Dim Kutu = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f IsNot Form AndAlso Not Yanitlanan.Contains(f))
        If Kutu Is Nothing OrElse Not Kutu.Visible Then Exit Sub
        ' With nothing queued, boxes get OK; an answer containing "/" is a path, so the Save or
        ' Open button is used and the path is typed into the editable combo box.
        Dim Yanit = If(Yanitlar.Count > 0, Yanitlar.Peek, "OK")
        Dim Adlar = If(Yanit.Contains("/"), {"Save", "Open"}, {Yanit})
        Dim Buton = Tumu(Kutu).OfType(Of Button).FirstOrDefault(Function(b) Adlar.Contains(b.Text.Replace("&", "")))
        ' When the button is not there yet, the queue is left unchanged and the next 50 ms tick
        ' tries again.
        If Buton Is Nothing Then Exit Sub
        ' Recording the box keeps later ticks from clicking it again while it closes.
        Yanitlanan.Add(Kutu)
        If Yanitlar.Count > 0 Then Yanitlar.Dequeue()
        ' Only a form whose type declares a private msgbox_text field adds its text to Mesajlar;
        ' file boxes add nothing.
        Dim Metin = Kutu.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If Metin IsNot Nothing Then Mesajlar.Add(Metin.GetValue(Kutu))
        If Yanit.Contains("/") Then Tumu(Kutu).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Yanit
        ' The click is posted rather than run directly, so it happens after this tick handler
        ' returns.
        Kutu.BeginInvoke(New Action(AddressOf Buton.PerformClick))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Saat.Dispose()
        Form.Dispose()
    End Sub
End Class
