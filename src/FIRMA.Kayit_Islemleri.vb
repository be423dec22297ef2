' These handlers edit the tbl_firma record. Firma_Alanlari pairs each column with its control, and
' Yenile uses that list to clear the controls, B_BUL_Click to load them and B_KAYIT_Click to build
' the SQL, so an added field goes only into that list. KKON.Text marks whether the record is new
' or existing, and K_ID holds the id of a loaded record. Saving a new company also creates its
' tables from the three-digit code, its first period and its payment types. Saving, B_YENI and
' B_ARA all end by calling B_BUL_Click, which reloads the form from the database.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class FIRMA
    Inherits System.Windows.Forms.Form

    ''' <summary>Designer container for non-visual components; Nothing when the designer adds none.</summary>
    Private components As System.ComponentModel.IContainer

    ' Kaydedilen alanlar ve kutuları: kod, ad; adres satırları (Enter zinciri 30-31-32-Ülke-Şehir);
    ' telefon, faks, e-posta, ticaret sicil (zincir 37-38-33-34); vergi dairesi adı ve kodu (VD
    ' düğmesinin doldurduğu 35 ve 40) ve zincirin sonundaki vergi no (36).
    Private Function Firma_Alanlari() As Object()
        ' Even positions hold column names and odd positions hold controls, and every loop steps
        ' through the list by 2, so entries must be added in pairs.
        Return New Object() {"a_kod", TextBox1, "a_adi", TextBox2, "a_fadres1", TextBox30, "a_fadres2", TextBox31, "a_fadres3", TextBox32, "a_fsehir", ComboBox4,
            "a_ftel", TextBox37, "a_ffax", TextBox38, "a_eposta", TextBox33, "a_tsicil", TextBox34, "a_fvd", TextBox35, "a_fvdkod", TextBox40, "a_fvn", TextBox36}
    End Function

    ''' <summary>Firmanın tablo öneki için kodu: a_id, 3 haneye sıfırla doldurulmuş ("7" → "007").</summary>
    Private Shared Function Firma_Kodu(ByVal Id As Long) As String
        ' Str puts a leading space before a positive number, and Trim removes it. Codes of more
        ' than three digits are left as they are, so 1234 stays "1234".
        Dim S As String = Trim(Str(Id))
        If S.Length < 3 Then S = New String("0"c, 3 - S.Length) & S
        Return S
    End Function

    Private Sub FIRMA_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Binding the countries can raise ComboBox11's SelectedIndexChanged, and that handler
        ' replaces ComboBox4's DataSource with the cities of the chosen country.
        Dim DT As DataTable = SQL_TABLO("SELECT a_id, a_adi FROM tbl_ULKE ORDER BY a_kod")
        ComboBox11.DisplayMember = "a_adi"
        ComboBox11.ValueMember = "a_id"
        ComboBox11.DataSource = DT
        ComboBox4.DisplayMember = "a_adi"
        Lisan_Yukle("T-SET", Me)
        Yenile()
    End Sub

    Private Sub Yenile()
        Dim A() As Object = Firma_Alanlari()
        ' Starting at 1 and stepping by 2 visits only the controls.
        For i As Integer = 1 To A.Length - 1 Step 2
            CType(A(i), Control).Text = ""
        Next
        K_ID.Text = ""
        ' A new company gets the current calendar year as its default first period.
        Ttextbox1.TextBox1.Text = "01.01." & Now.Year
        Ttextbox2.TextBox1.Text = "31.12." & Now.Year
        ' B_KAYIT_Click and B_SIL_Click compare KKON.Text with X_YENI_KAYIT to tell a new record
        ' from an existing one.
        KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
    End Sub

    ''' <summary>TextBox1'deki kodla firmayı yükler; bulunamayan kod yeni kayıt olarak kalır.</summary>
    Private Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        ' The code is read before Yenile clears TextBox1.
        Dim KOD As String = Trim(TextBox1.Text)
        Yenile()
        If KOD = "" Then
            ' An empty code proposes MAX(a_id) + 1, so a highest id of 6 gives "007". Only the
            ' code is proposed here, and the id is worked out again when the record is saved.
            TextBox1.Text = Firma_Kodu(NULN(SQL_TABLO("SELECT MAX(a_id) AS MX FROM tbl_firma"), 0, "MX") + 1)
            TextBox2.Focus() : Exit Sub
        End If
        TextBox1.Text = KOD
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM tbl_firma WHERE a_kod = @KOD", "@KOD", KOD)
        ' When the code is not found, the cleared form keeps the typed code and stays new, so
        ' saving inserts a record with that code.
        If DT.Rows.Count = 0 Then TextBox2.Focus() : Exit Sub
        Dim A() As Object = Firma_Alanlari()
        For i As Integer = 0 To A.Length - 1 Step 2
            CType(A(i + 1), Control).Text = NULA(DT, 0, CStr(A(i)))
        Next
        K_ID.Text = NULN(DT, 0, "a_id")
        ' Only the dates of the first period by a_sira are shown.
        Dim P As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_myilbas, a_myilson FROM tbl_peryot WHERE a_id = @ID ORDER BY a_sira", "@ID", Val(K_ID.Text))
        If P.Rows.Count > 0 Then
            Ttextbox1.Deger_Ata(TTAR.KTAR(NULA(P, 0, "a_myilbas")))
            Ttextbox2.Deger_Ata(TTAR.KTAR(NULA(P, 0, "a_myilson")))
        End If
        KKON.Text = X_ESKI_KAYIT : KKON.ForeColor = Color.Red
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Firmayı tbl_firma'ya yazar. Yeni firmada firmanın tablolarını (firma.sql), ilk mali dönemini
    ''' (tbl_peryot, Ttextbox1-2 tarihleriyle) ve o dönemin tablolarını (donem.sql) oluşturur,
    ''' ödeme türlerini ve sayaçları kurar.
    ''' </summary>
    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        If Trim(TextBox1.Text) = "" Then
            SORU("Uyarı", "Kod hanesini boş bırakamazssınız.", "T")
            TextBox1.Focus() : Exit Sub
        End If
        If Trim(TextBox2.Text) = "" Then
            SORU("Uyarı", "İsim hanesini boş bırakamazssınız.", "T")
            TextBox2.Focus() : Exit Sub
        End If
        Dim YENI As Boolean = (KKON.Text = X_YENI_KAYIT)
        ' A new record is checked against id 0. An existing one leaves out its own id, so keeping
        ' its own code is not counted as a duplicate.
        Dim ID As Long = If(YENI, 0, Val(K_ID.Text))
        If SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM tbl_firma WHERE a_kod = @KOD AND a_id <> @ID", "@KOD", Trim(TextBox1.Text), "@ID", ID).Rows.Count <> 0 Then
            SORU("Uyarı", "Kod tekrarı ", "T")
            TextBox1.Focus() : Exit Sub
        End If
        If YENI Then ID = NULN(SQL_TABLO("SELECT MAX(a_id) AS MX FROM tbl_firma"), 0, "MX") + 1
        Dim A() As Object = Firma_Alanlari()
        ' PRM is a flat list of name and value pairs. The field values follow as @P0, @P2 and so
        ' on up to @P24, because the names use the even index i.
        Dim PRM As New List(Of Object) From {"@ID", ID, "@KUL", Val(KUL.KOD), "@BUGUN", TTAR.TR2UK(Now.ToShortDateString), "@SAAT", Now.ToShortTimeString}
        Dim Alanlar As New List(Of String), Degerler As New List(Of String), Atama As New List(Of String)
        For i As Integer = 0 To A.Length - 1 Step 2
            ' The three lists grow together: the columns and placeholders are used by the INSERT,
            ' and the "column = @Pi" parts by the UPDATE.
            Alanlar.Add(CStr(A(i))) : Degerler.Add("@P" & i) : Atama.Add(CStr(A(i)) & " = @P" & i)
            PRM.Add("@P" & i) : PRM.Add(Trim(CType(A(i + 1), Control).Text))
        Next
        If YENI Then
            ' A new row gets a_peryot 1, a_bloke 0 and a_efatura 0, and the same user, date and
            ' time for creation and modification.
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_firma (a_id, " & String.Join(", ", Alanlar) & ", a_peryot, a_bloke, a_efatura, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime)" &
                " VALUES (@ID, " & String.Join(", ", Degerler) & ", 1, 0, 0, @KUL, @BUGUN, @SAAT, @KUL, @BUGUN, @SAAT)", PRM.ToArray)
            ' The three-digit code is the table prefix, so id 7 gives tables such as
            ' tbl_007_odetur.
            Dim S As String = Firma_Kodu(ID)
            Dim DB As New sinifdb
            FARE(Me, 1)
            DB.db_FIRMA(S)
            ' The first period has a_sira 1 and is named after the year of its start date, which
            ' is the period that "01" refers to in the calls below.
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_peryot (a_id, a_sira, a_adi, a_myilbas, a_myilson) VALUES (@ID, 1, @ADI, @BAS, @SON)",
                "@ID", ID, "@ADI", CStr(TTAR.SENE(Ttextbox1.TextBox1.Text)), "@BAS", TTAR.TR2UK(Ttextbox1.TextBox1.Text), "@SON", TTAR.TR2UK(Ttextbox2.TextBox1.Text))
            DB.db_DONEM(S, "01")
            DB.tur_olustur(S, "01")
            ' This makes sure rows 1 to 3 of the new company's payment-type table exist.
            odetur_guncelle("tbl_" & S & "_odetur")
            DB.kart_id_max("tbl_" & S & "_")
            FARE(Me, 0)
            SORU("Bilgi", "Kayıt Eklendi", "T")
        Else
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE tbl_firma SET " & String.Join(", ", Atama) & ", a_muser = @KUL, a_mdate = @BUGUN, a_mtime = @SAAT WHERE a_id = @ID", PRM.ToArray)
            SORU("Bilgi", "Kayıt Güncellendi", "T")
        End If
        ' Reloading by code marks the record as existing and refreshes K_ID, so a second save
        ' updates the row instead of inserting it again.
        B_BUL_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Çalışılan firma dışındaki kayıtlı firmayı, onayla, dönemleri ve kullanıcı bağlarıyla
    ''' birlikte firma listesinden siler; tabloları veritabanında kalır.
    ''' </summary>
    Private Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        Dim ID As Long = Val(K_ID.Text)
        If KKON.Text = X_YENI_KAYIT Or ID = 0 Then
            SORU("Uyarı", "Kaydedilmemiş kayıt silinemez.", "T")
            TextBox1.Focus() : Exit Sub
        End If
        ' The company the user is logged into cannot be deleted.
        If ID = Val(KUL.FIRMA) Then
            SORU("Uyarı", "Çalışılan firma silinemez.", "T")
            TextBox1.Focus() : Exit Sub
        End If
        ' Any answer other than yes leaves everything unchanged.
        If SORU("Uyarı", "Kayıt silinsin mi ?", "EH") <> XL_Evet Then TextBox1.Focus() : Exit Sub
        ' The period and user-link rows are removed before the company row.
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_peryot WHERE a_id = @ID", "@ID", ID)
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_userfy WHERE a_firma = @ID", "@ID", ID)
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_firma WHERE a_id = @ID", "@ID", ID)
        SORU("Bilgi", "Kayıt Silindi", "T")
        Yenile()
        TextBox1.Focus()
    End Sub

    Private Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        TextBox1.Text = ""
        ' An empty code makes B_BUL_Click clear the form and propose the next code.
        B_BUL_Click(sender, e)
    End Sub

    Private Sub B_ARA_Click(sender As Object, e As EventArgs) Handles B_ARA.Click
        Dim YARDIM As New A_YARDIM
        YARDIM.YUKLE("FIRMA_Y")
        YARDIM.ShowDialog()
        ' KOD stays empty when the search dialog is closed without a choice.
        If YARDIM.KOD <> "" Then
            TextBox1.Text = YARDIM.KOD
            B_BUL_Click(sender, e)
        End If
        YARDIM.Dispose()
        TextBox1.Focus()
    End Sub

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter only moves focus to the search button, and the search runs when that button is
        ' pressed.
        If e.KeyChar = Chr(13) Then
            B_BUL.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.F3 Then B_ARA_Click(sender, e)
    End Sub

    Private Sub Metin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress, TextBox3.KeyPress, TextBox4.KeyPress, TextBox5.KeyPress, TextBox7.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ' Focus moves forward in tab order through tab stops, including nested controls, and
            ' wraps from the last one back to the first.
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        INFO_GORSER("tbl_firma", "F", 0, Val(K_ID.Text))
    End Sub

End Class
