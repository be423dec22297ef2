' Runs the opening screen of the bank-transaction form: setting up controls when the form loads,
' switching entry fields by the chosen transaction type, opening account pickers and backing up
' one transaction. Load sets up the combos, grid columns, branch, bank and reference lists, then
' calls tur_doldur, which must fill CbMs2 before its selected IDs go to Hareket_Ozel_Kod_Yukle.
' Ekran_yenile reads ComboBox4's value as a type number and sets Label12's text, and that text
' alone decides whether the account entry fields are shown. Fisi_Yedekle first checks the record
' exists, then copies it through a transfer helper, and only after that sets a_yedekle flags on
' the related nakitgc rows. All queries use the table prefixes held in KUL.
Imports eyaz

Partial Public Class BANKA_ISLEM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The date box becomes editable only when KUL.PRM_EHa_degtari equals XL_Evet; any other value,
    ''' including an unset one, leaves it read-only.
    ''' </summary>
    Sub KULLANICI_DE_YETKI()

        If KUL.PRM_EHa_degtari = XL_Evet Then
            TbTarih5.TextBox1.ReadOnly = False
        Else
            TbTarih5.TextBox1.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' Returns a message instead of a Boolean: a not-found text, the helper's zet_Bilgi when the
    ''' copy fails, or a success text. The a_yedekle flags are written only after the copy reports
    ''' success.
    ''' </summary>
    Function Fisi_Yedekle(ByVal Tur As Long, ByVal Id As Long) As String
        Dim s As String = ""
        Dim t As New DataTable
        s = ""
        s = "SELECT a_banka_id, a_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_tur, a_mebla, a_yer, a_yerid,"
        s &= " a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_kkt_mas, a_bloke"
        ' a_kkt_mas and a_bloke are read here because the type 65 branch below needs them from
        ' this first row.
        s &= " FROM " & KUL.tper & "nakitgc "
        s &= " WHERE a_tur=" & Tur & " AND a_id=" & Id & ""
        t = SQL_TABLO(s, "FIS", False, False, False)
        ' With no matching row the method returns before creating the copy helper, so nothing is
        ' copied or flagged.
        If t.Rows.Count = 0 Then
            Return "Yedeklenecek Kayıt Bulunamadı."
        End If

        ' The helper needs both connections (B_SQL and KUL.Y_SQL) assigned before Init, and Init
        ' before Fisi_Yedekle.
        Dim y As New transfer.Banka_Islem_Kopyala
        y.KB_SQL = B_SQL
        y.HB_SQL = KUL.Y_SQL
        y.Init()
        If Not y.Fisi_Yedekle(Tur, Id) Then
            Return y.zet_Bilgi
        End If

        ' For any type except 65, only the one row matching this type and id is flagged.
        If Tur <> 65 Then
            s = ""
            s = "UPDATE " & KUL.tper & "nakitgc"
            s &= " SET"
            s &= " a_yedekle = 1 "
            s &= " WHERE a_tur =" & Tur
            s &= " AND a_id= " & Id & ""
            SQL_KOS(s, False)
        Else
            s = ""
            s = "UPDATE " & KUL.tper & "nakitgc"
            s &= " SET"
            s &= " a_yedekle = 1 "
            s &= " WHERE a_tur =" & Tur
            ' For type 65, every type 65 row that has the same a_kkt_mas as the fetched record is
            ' flagged, not only the row with this id.
            s &= " AND a_kkt_mas= " & NULN(t, 0, "a_kkt_mas") & ""
            SQL_KOS(s, False)

            ' When a_bloke is 0, two more sets of rows are flagged: the type 97 row with the same
            ' id, and the type 66 rows whose a_yertur and a_yerid point back to this record.
            If NULN(t, 0, "a_bloke") = 0 Then
                s = ""
                s = "UPDATE " & KUL.tper & "nakitgc"
                s &= " SET"
                s &= " a_yedekle = 1 "
                s &= " WHERE a_tur = 97"
                s &= " AND a_id= " & Id & ""
                SQL_KOS(s, False)

                s = ""
                s = "UPDATE " & KUL.tper & "nakitgc"
                s &= " SET"
                s &= " a_yedekle = 1 "
                s &= " WHERE a_tur = 66"
                s &= " AND a_yertur = " & Tur & ""
                s &= " AND a_yerid= " & Id & ""
                SQL_KOS(s, False)
            End If
        End If

        Return "Banka İşlemi Başarıyla Yedeklendi"
    End Function

    ''' <summary>
    ''' Val(Trim(...)) turns a non-numeric value into 0, which matches no branch. Label12 is never
    ''' reset at the start, so a type with no branch keeps the previous label text and therefore
    ''' keeps the previous field visibility.
    ''' </summary>
    Public Sub Ekran_yenile()
        Dim s As Long = 0
        s = Val(Trim(ComboBox4.SelectedValue.ToString))

        ' The extra controls are hidden first so that only types 90 and 91 show them again below.
        TextBox12.Visible = False
        SimpleButton4.Visible = False
        Label37.Visible = False
        Label36.Visible = False

        PictureBox2.Visible = False
        If s = 25 Then Label12.Text = Sozlukde_Bul("Kasa Nosu", L_LISAN)
        If s = 26 Then Label12.Text = Sozlukde_Bul("Kasa Nosu", L_LISAN)
        If s = 27 Then Label12.Text = Sozlukde_Bul("Müşteri Nosu", L_LISAN)
        If s = 28 Then Label12.Text = Sozlukde_Bul("Müşteri Nosu", L_LISAN)
        If s = 74 Then Label12.Text = Sozlukde_Bul("Müşteri Nosu", L_LISAN)
        If s = 67 Then
            Label12.Text = Sozlukde_Bul("Banka Nosu", L_LISAN)
            PictureBox2.Visible = True
        End If
        If s = 68 Then Label12.Text = Sozlukde_Bul("Banka Nosu", L_LISAN)
        If (s = 65 Or s = 66) Then
            Label12.Text = Sozlukde_Bul("Müşteri Nosu", L_LISAN)

            Label21.Visible = True
            Label25.Visible = True
            ComboBox5.Visible = True
            ComboBox6.Visible = True
            Label39.Visible = True
            TbTarih2.Visible = True

            ' Items 0 and 2 hide the instalment controls, so only item 1 shows ComboBox6.
            If ComboBox5.SelectedIndex = 0 Or ComboBox5.SelectedIndex = 2 Then
                Label25.Visible = False
                ComboBox6.Visible = False
            End If
        Else
            Label21.Visible = False
            Label25.Visible = False
            ComboBox5.Visible = False
            ComboBox6.Visible = False
            Label39.Visible = False
            TbTarih2.Visible = False
        End If

        If s = 66 Then
            Label12.Text = ""
        End If
        If s = 85 Then
            Label12.Text = ""
        End If
        If s = 86 Then
            Label12.Text = ""
        End If
        If s = 90 Or s = 91 Then
            Label12.Text = ""
            TextBox12.Visible = True
            SimpleButton4.Visible = True
            Label37.Visible = True
            Label36.Visible = True
        End If

        ' An empty Label12 hides and disables the account code box, its button and the name label;
        ' any text shows and enables all three.
        If Label12.Text = "" Then
            TextBox6.Visible = False
            Button7.Visible = False
            Label13.Visible = False

            TextBox6.Enabled = False
            Button7.Enabled = False
            Label13.Enabled = False
        Else
            TextBox6.Visible = True
            Button7.Visible = True
            Label13.Visible = True

            TextBox6.Enabled = True
            Button7.Enabled = True
            Label13.Enabled = True
        End If
        ' The code and name are cleared on every refresh so a value picked for the previous type
        ' is not kept.
        TextBox6.Text = ""
        Label13.Text = ""

    End Sub

    ''' <summary>
    ''' Returns True only when the trimmed a_yer equals "BANKA". Whenever a row is found, YAP gets
    ''' the trimmed a_yer either way. With no row the result stays False and YAP is left unchanged.
    ''' </summary>
    Function YER_KONTROL(ByVal TUR As Long, ByVal ID As Long, ByRef YAP As String) As Boolean
        'bir işlemin yer kontrolü
        YER_KONTROL = False
        Dim s As String = ""
        Dim t As New DataTable
        s = ""
        s = "SELECT a_yer"
        s = s + " from " + KUL.tper + "nakitgc"
        s = s & " where a_tur = " & TUR & " and a_id = " & ID & ""

        t = SQL_TABLO(s, "T", False, False, False)
        If t.Rows.Count <> 0 Then
            If (Trim(NULA(t, 0, "a_yer"))) = "BANKA" Then
                YAP = Trim(NULA(t, 0, "a_yer"))
                Return True
            Else
                YAP = Trim(NULA(t, 0, "a_yer"))
                Return False
            End If
        End If
    End Function

    Sub tur_doldur(ByRef cb As ComboBox)
        Dim s As String = ""
        Dim t As New DataTable
        Dim t1 As New DataTable
        s = "Select a_gc, a_id, a_kod, a_adi"
        s &= " From " & KUL.tper & "maxid"
        s &= " Where  a_tur = N'BHFIS'"
        s &= " Order By a_adi"
        ' The same query runs twice to get two separate tables, so the row added to t1 below does
        ' not appear in cb.
        t = SQL_TABLO(s, "T", False, False, False)
        t1 = SQL_TABLO(s, "T", False, False, False)

        LCD_doldur(t, "a_id", "a_adi", cb)
        ' The values follow the column order a_gc, a_id, a_kod, a_adi. Only CbMs2 gets the id 68
        ' entry.
        t1.Rows.Add("G", 68, "BVIRC", "Virman Giriş")

        ' CbMs2 is filled on every call, whichever combo is passed in as cb.
        CbMs2.Ekle_Data(t1, "a_id", "a_adi", True)


    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The dialog is chosen by matching Label5 against translated label texts, so Label5 must
        ' hold exactly one of these strings. If it matches none, the button does nothing.
        If Label5.Text = Sozlukde_Bul("Müşteri Nosu", L_LISAN) Then
            Dim FRM As New CARI_Y
            FRM.ShowDialog()
            ' An empty KOD means nothing was picked, so the code and name fields stay unchanged.
            ' Each dialog is disposed only after its KOD and ADI have been read.
            If FRM.KOD <> "" Then
                TextBox3.Text = FRM.KOD
                Label6.Text = FRM.ADI
            End If
            FRM.Dispose()
            TextBox3.Focus()
        End If
        If Label5.Text = Sozlukde_Bul("Kasa Nosu", L_LISAN) Then
            Dim FRM As New A_YARDIM
            FRM.YUKLE("KASA_Y")


            FRM.ShowDialog()
            If FRM.KOD <> "" Then
                TextBox3.Text = FRM.KOD
                Label6.Text = FRM.ADI
            End If
            FRM.Dispose()
            TextBox3.Focus()
        End If
        If Label5.Text = Sozlukde_Bul("Banka Nosu", L_LISAN) Then
            Dim FRM As New A_YARDIM
            FRM.YUKLE("BANKA_Y")

            FRM.ShowDialog()
            If FRM.KOD <> "" Then
                TextBox3.Text = FRM.KOD
                Label6.Text = FRM.ADI
            End If
            FRM.Dispose()
            TextBox3.Focus()
        End If
    End Sub

    Private Sub B_BUL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_BUL.Click
        HIZLI_BUL(0, 0)
    End Sub

    Private Sub BANKA_ISLEM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        U_YONET.CIKART("Banka İşlemleri")
    End Sub

    Private Sub BANKA_ISLEM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim s As String = ""
        Dim t As New DataTable
        Dim sat As Integer = 0
        Dim kid As Long = 0
        Dim t1, t2 As New DataTable

        Me.Location = New Point(0, 0)

        ComboBox5.Items.Clear()
        ComboBox5.Items.Add(Sozlukde_Bul("KREDİ KARTI TEK", L_LISAN))
        ComboBox5.Items.Add(Sozlukde_Bul("KREDİ KARTI TAKSİT", L_LISAN))
        ComboBox5.Items.Add(Sozlukde_Bul("DİGER BANKA KARTLARI", L_LISAN))
        ' Starting on item 0 matches the hidden instalment controls set just below.
        ComboBox5.SelectedIndex = 0

        ' ComboBox6 shows a_taksay and returns a_oran as its value once a table is bound.
        ComboBox6.DisplayMember = "a_taksay"
        ComboBox6.ValueMember = "a_oran"

        Label25.Visible = False
        ComboBox6.Visible = False

        TbTarih2.TextBox1.Text = TTAR.TARIH()

        Dim a_fon As New Font("Arial", 8.0!, FontStyle.Bold)
        DGV1.X_Kolon_Ekle("T", 0, "İşlem id", "a_id", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, a_fon)

        DGV1.X_Kolon_Ekle("T", 1, "a_tur", "a_tur", 10, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 2, "İşlem Türü", "IslemTuru", 100, 60, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 3, "Tarih", "a_tarih", 80, 10, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 4, "Vade Tarih", "a_vtarih", 80, 10, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 5, "İşlem No", "a_islemno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 6, "Belge No", "a_belgeno", 0, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, a_fon)

        DGV1.X_Kolon_Ekle("T", 7, "Banka Adı", "BankaAdi", 100, 60, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 8, "Banka Şubesi", "BankaSubeAdi", 100, 60, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 9, "Banka Hesap Nosu", "a_skod", 100, 60, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, a_fon)

        DGV1.X_Kolon_Ekle("T", 10, "Banka Hesabı", "a_banka_adi", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 11, "Banka Hesabı", "a_sadi", 100, 60, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, a_fon)

        DGV1.X_Kolon_Ekle("T", 12, "Hesap Kodu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 13, "Hesap Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, a_fon)

        DGV1.X_Kolon_Ekle("T", 14, "Açıklama", "a_ack", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, a_fon)

        DGV1.X_Kolon_Ekle("T", 15, "Giriş Tutar", "a_gtutar", 100, 20, "0", "###,###.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 16, "Çıkış Tutar", "a_ctutar", 100, 20, "0", "###,###.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 17, "Kom/Tah Tutarı", "a_komtutar", 100, 60, "0", "###,###.00", 5, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, a_fon)

        DGV1.X_Kolon_Ekle("T", 18, "Şube Adı", "a_subeadi", 150, 200, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 19, "Tahsilat Durumu", "a_bloke", 100, 200, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 20, "Tahsilat Durumu", "a_onay", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 21, "Hareket Özel Kod 1", "deger1", 100, 60, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 22, "Hareket Özel Kod 2", "deger2", 100, 60, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 23, "Hareket Özel Kod 3", "deger3", 100, 60, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 24, "Hareket Özel Kod 4", "deger4", 100, 60, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 25, "Hareket Özel Kod 5", "deger5", 100, 60, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, a_fon)

        DGV1.X_Kolon_Ekle("T", 26, "Yer", "a_yer", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 27, "a_banka_id", "a_banka_id", 10, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 28, "Kom(%)", "a_kkt_komy", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 29, "Yer Tür", "a_yertur", 100, 200, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, a_fon)

        DGV1.X_Kolon_Ekle("T", 30, "Ekleyen Kullanıcı", "Cusername", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 31, "Ekleme Tarihi", "a_cdate", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 32, "Ekleme Zamanı", "a_ctime", 100, 20, "", "HH:mm:ss", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, a_fon)

        DGV1.X_Kolon_Ekle("T", 33, "Güncelleyen Kullanıcı", "Musername", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 34, "Güncelleyen Tarihi", "a_mdate", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, a_fon)
        DGV1.X_Kolon_Ekle("T", 35, "Güncelleyen Zamanı", "a_mtime", 100, 20, "", "HH:mm:ss", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, a_fon)

        ' The unbound a_onay column shows the collected text when a_bloke is 0 and the
        ' not-collected text otherwise. It can only be set after column 20 exists.
        DGV1.GridView1.Columns("a_onay").UnboundExpression = "Iif([a_bloke]==0, '" & Sozlukde_Bul("Tahsil Edilmiş", L_LISAN) & "' , '" & Sozlukde_Bul("Tahsil Edilmemiş", L_LISAN) & "')"
        DGV1.X_Tasarim_Yukle()

        CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)

        ' Slots 1 and 2 of the saved date filter are read under this form's name.
        TextBox1.Text = TARIH_FILTE_OKU(1, Me.Name)
        TextBox2.Text = TARIH_FILTE_OKU(2, Me.Name)

        tur_doldur(ComboBox4)

        s = ""
        s = "SELECT a_id, a_adi"
        s = s + " FROM " + KUL.tfrm + "banka"
        ' Only banks in the user's permitted branches (KUL.YETSUBE), or in no branch, are listed.
        s += " WHERE (a_sube_id IN(" & KUL.YETSUBE & ") OR a_sube_id IS NULL )"
        s += " ORDER BY a_adi"
        t2 = SQL_TABLO(s, "T", False, False, False)

        CbMs1.Ekle_Data(t2, "a_id", "a_adi", True)
        ' With no bank definitions the user is warned, and the search button and Button3 to
        ' Button5 are disabled.
        If CbMs1.X_Liste().Rows.Count < 1 Then
            SORU("Uyarı", "Banka tanımları bulunamadı.", "T")
            B_BUL.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = False
            Button5.Enabled = False
        End If

        s = ""
        s = "SELECT a_id, a_kod, a_adi"
        s = s + " FROM " + KUL.tfrm + "masmer"
        s += " ORDER BY a_adi"
        t1 = SQL_TABLO(s, "T", False, False, False)
        t1.Rows.Add("0", "  ")
        ComboBox8.DisplayMember = "a_adi"
        ComboBox8.ValueMember = "a_id"
        ComboBox8.DataSource = t1

        ComboBox8.SelectedIndex = t1.Rows.Count - 1

        ComboBox9.Items.Clear()
        ComboBox9.Items.Add(Sozlukde_Bul("Tahsil Edilmiş", L_LISAN))
        ComboBox9.Items.Add(Sozlukde_Bul("Tahsil Edilmemiş", L_LISAN))
        ComboBox9.Items.Add(Sozlukde_Bul("Tümü", L_LISAN))
        ' Index 2 is the 'all' item, so nothing is filtered by collection status at first.
        ComboBox9.SelectedIndex = 2

        ' Display and value members are set on the six value combos and six code-type combos
        ' before they receive any data.
        Me.ComboBox13.ValueMember = "a_sira"
        Me.ComboBox13.DisplayMember = "a_deger"

        Me.ComboBox12.ValueMember = "a_sira"
        Me.ComboBox12.DisplayMember = "a_deger"

        Me.ComboBox11.ValueMember = "a_sira"
        Me.ComboBox11.DisplayMember = "a_deger"

        Me.ComboBox10.ValueMember = "a_sira"
        Me.ComboBox10.DisplayMember = "a_deger"

        Me.ComboBox14.ValueMember = "a_sira"
        Me.ComboBox14.DisplayMember = "a_deger"

        Me.ComboBox15.ValueMember = "a_sira"
        Me.ComboBox15.DisplayMember = "a_deger"

        Me.CB_OHK1.ValueMember = "a_tur"
        Me.CB_OHK1.DisplayMember = "a_ad"

        Me.CB_OHK2.ValueMember = "a_tur"
        Me.CB_OHK2.DisplayMember = "a_ad"

        Me.CB_OHK3.ValueMember = "a_tur"
        Me.CB_OHK3.DisplayMember = "a_ad"

        Me.CB_OHK4.ValueMember = "a_tur"
        Me.CB_OHK4.DisplayMember = "a_ad"

        Me.CB_OHK5.ValueMember = "a_tur"
        Me.CB_OHK5.DisplayMember = "a_ad"

        Me.CB_OHK6.ValueMember = "a_tur"
        Me.CB_OHK6.DisplayMember = "a_ad"

        ' Passes the IDs currently selected in CbMs2.
        Hareket_Ozel_Kod_Yukle(CbMs2.X_Secilenler("ID"))

        Lisan_Yukle("T-SET", Me)
    End Sub

End Class
