' A form that lists order lines for one stock item, one account, or both, up to a cut-off date.
' Load builds the grid columns and fills the two combo boxes. Every filter control calls SIP_BUL,
' which rebuilds the SQL from the current control states and rebinds the grid. SIP_BUL reads the
' public Stok_ID, Cari_ID and Tarih fields, so they must be set before a filter change triggers
' it. The window size and position are saved through Kul_Param when the form is hidden and applied
' again in VisibleChanged, and a user close only hides the form.
Imports eyaz.eyazdll4

Public Class STOK_SIPHAR
    ''' <summary>
    ''' SIP_BUL concatenates this value straight into the WHERE clause as a number, for ComboBox5
    ''' indexes 0 and 2.
    ''' </summary>
    Public Stok_ID As Long
    Public Cari_ID As Long
    Public Stok_Kodu As String = ""
    Public Cari_Kodu As String = ""
    ''' <summary>
    ''' Converted with TTAR.TR2UK and quote-escaped in SIP_BUL, where only lines dated on or before
    ''' it are kept.
    ''' </summary>
    Public Tarih As String
    Public FTUR As Long
    ''' <summary>
    ''' Saves size and position under the current user's key and hides the form. Only a user close
    ''' is cancelled, so the instance stays alive for reuse, while other close reasons go ahead.
    ''' </summary>
    Private Sub STOK_SIPHAR_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim Kul_p As New Kul_Param
        ' Width and height go into the fifth and sixth arguments, which VisibleChanged reads back
        ' as a_5ldeger and a_6ideger.
        Kul_p.Ekle_Guncelle(Val(KUL.KOD), "SIP_HarBoyut", Me.Text, "", Me.Size.Width, Me.Size.Height, "")
        Kul_p.Ekle_Guncelle(Val(KUL.KOD), "SIP_HarYer", Me.Text, "", Me.Location.X, Me.Location.Y, "")
        Me.Visible = False
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub
    Private Sub STOK_SIPHAR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim G2_Font As New Font("Arial", 8, FontStyle.Bold)
        Dim izgara2 As New IZGARA2
        ' Each fourth argument must match a column name or alias produced by SIP_BUL, because the
        ' grid binds to that DataTable. The first three key columns get width 0 and both flags
        ' False, unlike the rest.
        XGrid2.X_Kolon_Ekle("T", 0, "Türü", "a_tur", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 1, "Id", "a_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 2, "Sıra", "a_sira", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 3, "Tarih", "tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 4, "Stok Kodu", "skod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 5, "Stok Adı", "sadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 6, "Miktar", "miktar", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 7, "Kapanan", "kapanan", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 8, "Kalan", "kalan", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 9, "Cari Kodu", "ckod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 10, "Cari Adı", "cadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 11, "Yazar", "yazar", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 12, "Yayın Evi", "yayinevi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 13, "Telefon", "a_tel", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 14, "Açıklama", "a_ack", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 15, "Fiyat", "a_brmfiy", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 16, "Kdv%", "a_kdv", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 17, "İsk%", "a_isk", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 18, "İşlem Nosu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 19, "Belge Nosu", "a_bno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 20, "Döviz ID", "a_did", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 21, "Döviz Kur", "a_dkur", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 22, "Tutar", "a_tutar", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 23, "Genel Isk", "a_gsisko", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 24, "İsk1%", "a_isk1", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 25, "İsk2%", "a_isk2", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 26, "İsk3%", "a_isk3", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 27, "İsk4%", "a_isk4", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 28, "İsk5%", "a_isk5", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 29, "Depo Adı", "a_ambar_adi", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 30, "Depo ID", "a_ambar_id", 100, 20, "0", "", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 31, "Rez Depo ID", "a_cambar_id", 100, 20, "0", "", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 32, "Belge Genel Açıklaması", "GACK", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        ' Runs after all 33 columns exist, so the saved design is applied to the complete set.
        XGrid2.X_Tasarim_Yukle()

        ' The item order matters, because SIP_BUL tests SelectedIndex 0, 1 and 2 and not the text.
        ' Setting SelectedIndex to 0 raises SelectedIndexChanged, so SIP_BUL runs here, before
        ' ComboBox21 is refilled below.
        ComboBox5.Items.Clear()
        ComboBox5.Items.Add(Sozlukde_Bul("Stok bazında", L_LISAN))
        ComboBox5.Items.Add(Sozlukde_Bul("Cari bazında", L_LISAN))
        ComboBox5.Items.Add(Sozlukde_Bul("Stok + Cari bazında", L_LISAN))
        ComboBox5.SelectedIndex = 0

        ' Items are added only for menus the user may use. If both are allowed, the second
        ' SelectedIndex = 0 changes nothing, so "Alınan" stays selected. If only the second is
        ' allowed, "Verilen" sits at index 0. If neither is allowed, the box stays empty and
        ' SIP_BUL takes its empty-text branch.
        ComboBox21.Items.Clear()
        If Menuye_Yetkili_mi("MenuItem12", Val(KUL.KOD)) = True Then
            ComboBox21.Items.Add(Sozlukde_Bul("Alınan", L_LISAN))
            ComboBox21.SelectedIndex = 0
        End If

        If Menuye_Yetkili_mi("MenuItem361", Val(KUL.KOD)) = True Then
            ComboBox21.Items.Add(Sozlukde_Bul("Verilen", L_LISAN))
            ComboBox21.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Order tables use the KUL.tper prefix, and stock, account, author, publisher and warehouse
    ''' tables use KUL.tfrm. The SQL is built as one string and run through SQL_TABLO.
    ''' </summary>
    Sub SIP_BUL()
        Dim sqlcum As String = ""
        Dim siptable As New DataTable
        sqlcum = ""
        sqlcum = "SELECT "
        sqlcum = sqlcum & " " & KUL.tper & "sipdet.a_tur, "
        sqlcum = sqlcum & " " & KUL.tper & "sipdet.a_id, "
        sqlcum = sqlcum & " " & KUL.tper & "sipdet.a_sira, "
        sqlcum = sqlcum & " " & KUL.tper & "sipdet.a_tarih AS tarih, " & KUL.tfrm & "stok.a_kod AS skod, " & KUL.tfrm & "stok.a_adi AS sadi, " & KUL.tper & "sipdet.a_mik AS miktar, "
        ' kalan is computed in SQL. For example, a_mik 10 and a_kapamik 4 give kalan 6.
        sqlcum = sqlcum & " " & KUL.tper & "sipdet.a_kapamik AS kapanan, " & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik AS kalan, " & KUL.tfrm & "cari.a_kod AS ckod, "
        sqlcum = sqlcum & " " & KUL.tfrm & "cari.a_adi AS cadi, " & KUL.tfrm & "yazar.a_adi AS yazar, " & KUL.tfrm & "yayinevi.a_adi AS yayinevi,"
        sqlcum = sqlcum & " " & KUL.tper & "sipdet.a_tel, " & KUL.tper & "sipdet.a_ack, "
        sqlcum = sqlcum & " " & KUL.tper & "sipdet.a_brmfiy, " & KUL.tper & "sipdet.a_kdv, " & KUL.tper & "sipdet.a_isk, "
        sqlcum = sqlcum & " " & KUL.tper & "sipmas.a_kod, "
        sqlcum = sqlcum & " " & KUL.tper & "sipmas.a_bno ,"
        sqlcum = sqlcum & " " & KUL.tper & "sipdet.a_did, "
        sqlcum = sqlcum & " " & KUL.tper & "sipdet.a_dkur,"
        sqlcum = sqlcum & " " & KUL.tper & "sipdet.a_gsisko,"
        ' a_tutar is quantity times unit price with no discount applied. For example, 10 × 2.5
        ' gives 25.
        sqlcum = sqlcum & " " & KUL.tper & "sipdet.a_mik * " & KUL.tper & "sipdet.a_brmfiy  as a_tutar,"
        sqlcum = sqlcum & " " & KUL.tper & "sipdet.a_isk1,"
        sqlcum = sqlcum & " " & KUL.tper & "sipdet.a_isk2,"
        sqlcum = sqlcum & " " & KUL.tper & "sipdet.a_isk3,"
        sqlcum = sqlcum & " " & KUL.tper & "sipdet.a_isk4,"
        sqlcum = sqlcum & " " & KUL.tper & "sipdet.a_isk5,"
        sqlcum = sqlcum & " " & KUL.tper & "sipdet.a_ambar_id,"
        sqlcum = sqlcum & " " & KUL.tper & "sipmas.a_cambar_id,"
        sqlcum = sqlcum & " " & KUL.tfrm & "ambar.a_adi as a_ambar_adi,"

        sqlcum = sqlcum & " " & KUL.tper & "sipmas.a_ack As GACK"
        sqlcum = sqlcum & " FROM         " & KUL.tper & "sipdet INNER JOIN"
        sqlcum = sqlcum & " " & KUL.tper & "sipmas ON " & KUL.tper & "sipdet.a_tur = " & KUL.tper & "sipmas.a_tur AND " & KUL.tper & "sipdet.a_id = " & KUL.tper & "sipmas.a_id INNER JOIN"
        ' The inner joins drop lines whose stock or account row is missing. The outer joins keep
        ' lines with no publisher, author or warehouse and leave those names null.
        sqlcum = sqlcum & " " & KUL.tfrm & "stok ON " & KUL.tper & "sipdet.a_stok_id = " & KUL.tfrm & "stok.a_id INNER JOIN"
        sqlcum = sqlcum & " " & KUL.tfrm & "cari ON " & KUL.tper & "sipdet.a_cari_id = " & KUL.tfrm & "cari.a_id LEFT OUTER JOIN"
        sqlcum = sqlcum & " " & KUL.tfrm & "yayinevi ON " & KUL.tfrm & "stok.a_yayinevi = " & KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
        sqlcum = sqlcum & " " & KUL.tfrm & "yazar ON " & KUL.tfrm & "stok.a_yazar = " & KUL.tfrm & "yazar.a_id LEFT OUTER JOIN"
        sqlcum = sqlcum & " " & KUL.tfrm & "ambar ON " & KUL.tper & "sipdet.a_ambar_id  = " & KUL.tfrm & "ambar.a_id "
        ' Each branch starts the WHERE clause, so at least one of them must match for the
        ' following AND clauses to form valid SQL. The text is compared through the same
        ' Sozlukde_Bul calls used to fill the box, so translation stays consistent. Type 33 is
        ' chosen for "Alınan" and 34 for "Verilen".
        If ComboBox21.Text = Sozlukde_Bul("Alınan", L_LISAN) Then sqlcum = sqlcum & " WHERE  (" & KUL.tper & "sipdet.a_tur = 33) "
        If ComboBox21.Text = Sozlukde_Bul("Verilen", L_LISAN) Then sqlcum = sqlcum & " WHERE  (" & KUL.tper & "sipdet.a_tur = 34) "
        ' When the box is empty, a type value that no branch here uses keeps the WHERE clause
        ' present.
        If ComboBox21.Text = "" Then sqlcum = sqlcum & " WHERE  (" & KUL.tper & "sipdet.a_tur = -1453) "

        ' Only lines whose master has a_kesin = 1 and a_kapat = 0 are listed.
        sqlcum = sqlcum & "  AND (" & KUL.tper & "sipmas.a_kesin = 1 )"
        sqlcum = sqlcum & " AND (" & KUL.tper & "sipmas.a_kapat =0 )"
        ' The date is compared as a quoted string literal, and any single quote inside it is
        ' doubled.
        sqlcum = sqlcum & "  AND (" & KUL.tper & "sipdet.a_tarih <= '" & Replace(TTAR.TR2UK(Tarih), "'", "''") & "' )"
        ' RadioButton1 keeps lines with a remaining quantity, and RadioButton2 keeps fully closed
        ' lines. RadioButton3 adds no condition, so it shows both.
        If RadioButton1.Checked = True Then sqlcum = sqlcum & " AND (" & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik > 0) "
        If RadioButton2.Checked = True Then sqlcum = sqlcum & " AND (" & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik = 0) "
        If RadioButton3.Checked = True Then
        End If
        ' Index 0 filters by stock, 1 by account and 2 by both. With the default value 0, the
        ' filter matches only rows whose id is 0.
        If ComboBox5.SelectedIndex = 0 Then sqlcum = sqlcum & " AND (" & KUL.tper & "sipdet.a_stok_id = " & Stok_ID & ") "
        If ComboBox5.SelectedIndex = 1 Then sqlcum = sqlcum & " AND (" & KUL.tper & "sipdet.a_cari_id = " & Cari_ID & ")"
        If ComboBox5.SelectedIndex = 2 Then
            sqlcum = sqlcum & " AND (" & KUL.tper & "sipdet.a_stok_id = " & Stok_ID & ") "
            sqlcum = sqlcum & " AND (" & KUL.tper & "sipdet.a_cari_id = " & Cari_ID & ")"
        End If
        ' Rows are sorted by date and then by a_sirano within the same date.
        sqlcum = sqlcum & " ORDER BY " & KUL.tper & "sipdet.a_tarih," & KUL.tper & "sipdet.a_sirano"
        siptable = SQL_TABLO(sqlcum, "siparis", False, False, False)
        ' The new table replaces the previous DataSource on every call.
        XGrid2.DataSource = siptable
    End Sub

    ''' <summary>
    ''' Saves the same two keys as FormClosing and hides the form without closing it.
    ''' </summary>
    Private Sub Button31_Click(sender As Object, e As EventArgs) Handles Button31.Click
        Dim kul_p As New Kul_Param
        kul_p.Ekle_Guncelle(Val(KUL.KOD), "SIP_HarBoyut", Me.Text, "", Me.Size.Width, Me.Size.Height, "")
        kul_p.Ekle_Guncelle(Val(KUL.KOD), "SIP_HarYer", Me.Text, "", Me.Location.X, Me.Location.Y, "")
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Each filter control reruns the full query, with no caching.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        SIP_BUL()
    End Sub
    Private Sub ComboBox21_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox21.SelectedIndexChanged
        SIP_BUL()
    End Sub
    ''' <summary>
    ''' The radio buttons use Click rather than CheckedChanged, so one click runs one query and does
    ''' not also run one for the button that was cleared.
    ''' </summary>
    Private Sub RadioButton1_Click(sender As Object, e As EventArgs) Handles RadioButton1.Click
        SIP_BUL()
    End Sub

    Private Sub RadioButton2_Click(sender As Object, e As EventArgs) Handles RadioButton2.Click
        SIP_BUL()
    End Sub

    Private Sub RadioButton3_Click(sender As Object, e As EventArgs) Handles RadioButton3.Click
        SIP_BUL()
    End Sub

    ''' <summary>
    ''' Fires on both show and hide. On hide it reapplies the values that were just saved, because
    ''' both save paths write before setting Visible to False.
    ''' </summary>
    Private Sub STOK_SIPHAR_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        Dim kul_p As New Kul_Param
        If kul_p.Bul(Val(KUL.KOD), "SIP_HarBoyut") = True Then
            Try
                ' A Point is built from the stored pair and converted to Size with CType, giving
                ' width a_5ldeger and height a_6ideger. Any conversion failure is swallowed and
                ' leaves the current size.
                Me.Size = CType(New Point(Convert.ToInt32(kul_p.Veri.a_5ldeger), kul_p.Veri.a_6ideger), Size)
            Catch ex As Exception
            End Try
        End If


        ' The same stored pair is read as X and Y for the location, and a failure leaves the form
        ' where it is.
        If kul_p.Bul(Val(KUL.KOD), "SIP_HarYer") = True Then
            Try
                Me.Location = New Point(Convert.ToInt32(kul_p.Veri.a_5ldeger), kul_p.Veri.a_6ideger)
            Catch ex As Exception
            End Try
        End If
    End Sub
End Class
