' A filter form over customer account records that prints address labels. On load it fills the
' filter lists from the dictionary and from the database. kriter turns the filter controls into
' SQL WHERE fragments and stores them in the public string fields. ADRES_ETIKET joins those
' fragments with the branch, personnel and group selections and writes two labels across into
' OUT.TXT. It then hands that file to YAZ.BAT. kriter must run before ADRES_ETIKET, because
' ADRES_ETIKET reads the fragments only from the fields.
Imports eyaz.eyazdll4
Imports System.Math
Imports eyaz
Partial Public Class rapor_cari
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SQL fragments set by kriter. Each one is empty, blank or starts with AND, so ADRES_ETIKET
    ''' can append them directly after its base WHERE condition.
    ''' </summary>
    Public b_a, b_atop, risk, tar, cari As String
    Public mtur, kr_sehir As String
    Public kr_seviye As String
    Public mgr As String

    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents G4 As System.Windows.Forms.TextBox
    Friend WithEvents G3 As System.Windows.Forms.TextBox
    Friend WithEvents G2 As System.Windows.Forms.TextBox
    Friend WithEvents G1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CGrp As GALBEREX.CGruplar
    Friend WithEvents CbM_Sube As eyaz.CbMs
    Friend WithEvents CB_IS_SUBE As System.Windows.Forms.ComboBox
    Friend WithEvents CB_PERSONEL As eyaz.CbMs
    Friend WithEvents CB_Doviz As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton

#Region "ADRES_ETIKET"
    Private Sub ADRES_ETIKET()
        Dim sor As String = ""
        Dim T As New DataTable

        Dim ENLİ As Long = 0
        Dim YUKSEK As Long = 0
        Dim BOS_SATIR As Long = 0
        Dim SAG As Long = 0
        Dim YATAY_BOSLUK As Long = 0
        Dim SATIR_ARALIGI As Long = 0
        Dim enli_ As String = ""
        Dim YATAY_BOSLUK_ As Long = 0
        Dim YUKSEK_ As Long = 0
        Dim tamp As String = ""
        Dim result As Integer
        Dim sira As String = ""

        ' Sort direction is used only when ComboBox2 asks for ordering by code or by name.
        If RadioButton1.Checked = True Then
            sira = "ASC"
        Else
            sira = "DESC"
        End If

        ' If VAR_MI reports false for ETIKET.DAT, the user is warned and focus returns to
        ' TextBox2, and nothing is queried or written.
        If VAR_MI("ETIKET.DAT") = False Then
            SORU("Uyarı", "Etiket tanım dosyası ETIKET.DAT bulunamadı", "T")
            TextBox2.Focus()
            Exit Sub
        Else
            ' Six values are read in fixed order. They are the control-character flag, the top
            ' blank lines, the left margin, the gap between the two columns, the blank lines after
            ' each label row, and the column width. A read failure is swallowed, so the values not
            ' yet read stay 0 and printing continues with them.
            FileOpen(1, "ETIKET.DAT", OpenMode.Input)
            Try
                Input(1, enli_)
                ENLİ = Val(Trim(enli_))
                Input(1, enli_)
                YUKSEK = Val(Trim(enli_))
                Input(1, enli_)
                SAG = Val(Trim(enli_))
                Input(1, enli_)
                YATAY_BOSLUK = Val(Trim(enli_))
                Input(1, enli_)
                BOS_SATIR = Val(Trim(enli_))
                Input(1, enli_)
                SATIR_ARALIGI = Val(Trim(enli_))
            Catch ex As Exception

            End Try
            FileClose(1)

        End If

        sor = "" : sor = "SELECT a_kod, a_adi, a_aadi, a_ilgili, a_fadres1, a_fadres2, a_fadres3, a_ffax, a_fgsm, a_fsehir"
        sor = sor & " FROM " & KUL.tfrm & "cari "
        ' The always-true base condition lets every following fragment begin with AND.
        sor = sor & " WHERE(Not (a_id Is NULL))" & b_a & b_atop & risk & cari & mgr & mtur & kr_sehir & kr_seviye & ""

        ' Accounts with branch 0 or no branch are always included. For example, selected IDs "3,5"
        ' give a_subeid IN(0, 3,5).
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            sor = sor & " AND (a_subeid IN(0, " & CbM_Sube.X_Secilenler("ID") & ") OR a_subeid IS NULL )"
        Else
            sor = sor & " AND (a_subeid IN(0) OR a_subeid IS NULL )"
        End If

        ' A one-character list of "0" is the "Hiçbiri" row added at load, and it adds no personnel
        ' filter. Any other single-character ID filters by equality. Longer lists, such as "12" or
        ' "0,4", go through IN.
        Dim pers_list As String = CB_PERSONEL.X_Secilenler("ID")
        If pers_list.Length > 0 Then
            If pers_list.Length = 1 Then
                If pers_list.Contains("0") = False Then
                    sor = sor & " AND (" & KUL.tfrm & "cari.a_perid = " & pers_list & " )"
                End If
            Else
                sor = sor & " AND (" & KUL.tfrm & "cari.a_perid IN( " & pers_list & " ))"
            End If
        End If

        ' Each non-empty group box requires an exact match on its a_ogrup column. Quotes are
        ' doubled so the text stays inside the literal.
        If G1.Text <> "" Then sor = sor & " AND " & KUL.tfrm & "cari.a_ogrup1 = N'" & G1.Text.Replace("'", "''") & "'"
        If G2.Text <> "" Then sor = sor & " AND " & KUL.tfrm & "cari.a_ogrup2 = N'" & G2.Text.Replace("'", "''") & "'"
        If G3.Text <> "" Then sor = sor & " AND " & KUL.tfrm & "cari.a_ogrup3 = N'" & G3.Text.Replace("'", "''") & "'"
        If G4.Text <> "" Then sor = sor & " AND " & KUL.tfrm & "cari.a_ogrup4 = N'" & G4.Text.Replace("'", "''") & "'"

        ' The CGrp list is applied only when CheckBox1 is ticked and CGrp returns a non-empty ID
        ' list.
        If CheckBox1.Checked = True Then
            If CGrp.SQL_IN <> "" Then sor = sor & " AND (" & KUL.tfrm & "cari.a_id IN(" & CGrp.SQL_IN & "))"
        End If

        ' Only the code and name choices add ORDER BY. "Bakiyeye Göre" adds none, so rows come in
        ' whatever order the database returns.
        If ComboBox2.Text = Sozlukde_Bul("Cari Hesap Koduna Göre", L_LISAN) Then sor = sor & " ORDER BY dbo." & KUL.tfrm & "cari.a_kod " & sira
        If ComboBox2.Text = Sozlukde_Bul("Cari Hesap Adına Göre", L_LISAN) Then sor = sor & " ORDER BY dbo." & KUL.tfrm & "cari.a_adi " & sira
        T = SQL_TABLO(sor, "T", False, False, False)

        ' OUT.TXT is recreated on every run, so earlier output is replaced.
        FileOpen(1, "OUT.TXT", OpenMode.Output)

        ' When the first value of ETIKET.DAT is nonzero, character 15 is written before any label
        ' text.
        If ENLİ <> 0 Then
            Print(1, (Chr(15)))
        End If

        For YUKSEK_ = 1 To YUKSEK
            PrintLine(1, (" "))
        Next

        ' Each pass prints one row of two labels: row i on the left and row i+1 on the right. With
        ' 5 rows, the passes start at rows 0, 2 and 4, and the last right-hand label reads row 5
        ' through NULA. Every label line is the left margin SAG, then the left text fitted by
        ' Yasla to width SATIR_ARALIGI, then YATAY_BOSLUK spaces, then the right text at the same
        ' width.
        For YATAY_BOSLUK_ = 0 To T.Rows.Count - 1 Step 2
            tamp = ""
            tamp = Yasla(" ", SAG, "SOL")
            tamp = tamp & Yasla("Sayın", SATIR_ARALIGI, "SOL")
            tamp = tamp & Yasla(" ", YATAY_BOSLUK, "SOL")
            tamp = tamp & Yasla("Sayın", SATIR_ARALIGI, "SOL")
            ' Each assembled line goes through TURK before it is written.
            tamp = TURK(tamp, 1)
            PrintLine(1, (tamp))

            tamp = ""
            tamp = Yasla(" ", SAG, "SOL")
            tamp = tamp & Yasla(NULA(T, YATAY_BOSLUK_, "a_adi"), SATIR_ARALIGI, "SOL")
            tamp = tamp & Yasla(" ", YATAY_BOSLUK, "SOL")
            tamp = tamp & Yasla(NULA(T, YATAY_BOSLUK_ + 1, "a_adi"), SATIR_ARALIGI, "SOL")
            tamp = TURK(tamp, 1)
            PrintLine(1, (tamp))

            tamp = ""
            tamp = Yasla(" ", SAG, "SOL")
            tamp = tamp & Yasla(NULA(T, YATAY_BOSLUK_, "a_fadres1"), SATIR_ARALIGI, "SOL")
            tamp = tamp & Yasla(" ", YATAY_BOSLUK, "SOL")
            tamp = tamp & Yasla(NULA(T, YATAY_BOSLUK_ + 1, "a_fadres1"), SATIR_ARALIGI, "SOL")
            tamp = TURK(tamp, 1)
            PrintLine(1, (tamp))

            tamp = ""
            tamp = Yasla(" ", SAG, "SOL")
            tamp = tamp & Yasla(NULA(T, YATAY_BOSLUK_, "a_fadres2"), SATIR_ARALIGI, "SOL")
            tamp = tamp & Yasla(" ", YATAY_BOSLUK, "SOL")
            tamp = tamp & Yasla(NULA(T, YATAY_BOSLUK_ + 1, "a_fadres2"), SATIR_ARALIGI, "SOL")
            tamp = TURK(tamp, 1)
            PrintLine(1, (tamp))

            tamp = ""
            tamp = Yasla(" ", SAG, "SOL")
            tamp = tamp & Yasla(NULA(T, YATAY_BOSLUK_, "a_fadres3"), SATIR_ARALIGI, "SOL")
            tamp = tamp & Yasla(" ", YATAY_BOSLUK, "SOL")
            tamp = tamp & Yasla(NULA(T, YATAY_BOSLUK_ + 1, "a_fadres3"), SATIR_ARALIGI, "SOL")
            tamp = TURK(tamp, 1)
            PrintLine(1, (tamp))


            tamp = ""
            tamp = Yasla(" ", SAG, "SOL")
            tamp = tamp & Yasla(NULA(T, YATAY_BOSLUK_, "a_fsehir"), SATIR_ARALIGI, "SOL")
            tamp = tamp & Yasla(" ", YATAY_BOSLUK, "SOL")
            tamp = tamp & Yasla(NULA(T, YATAY_BOSLUK_ + 1, "a_fsehir"), SATIR_ARALIGI, "SOL")
            tamp = TURK(tamp, 1)
            PrintLine(1, (tamp))


            ' BOS_SATIR blank lines separate one row of labels from the next.
            For YUKSEK_ = 1 To BOS_SATIR
                PrintLine(1, (" "))
            Next

        Next
        FileClose(1)
        ' The file is closed first, so YAZ.BAT receives the complete output. The batch runs
        ' hidden, and its return value is not checked.
        result = Shell("YAZ.BAT OUT.TXT", AppWinStyle.Hide)
    End Sub
#End Region

    ''' <summary>
    ''' The dictionary-driven lists are filled by form_ilkle after Ozellik_Yukle. Lisan_Yukle runs
    ''' last, after every control has its items.
    ''' </summary>
    Private Sub rapor_cari_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Ozellik_Yukle("T-SET", Me)
        form_ilkle()

        genel.CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)

        ' The index order here matters: kriter maps SelectedIndex - 1 to a_seviye, so Normal is 0
        ' and Özel is 3.
        ComboBox6.Items.Clear()
        ComboBox6.Items.Add(XL_Tumu)
        ComboBox6.Items.Add(Sozlukde_Bul("Normal", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("İyi", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Çok İyi", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Özel", L_LISAN))
        ComboBox6.SelectedIndex = 0

        Dim SOR As String = ""
        Dim T As New DataTable

        ' TextBox21 is prefilled with CARI only when a carihg row with that name exists. kriter
        ' then filters on a_hgrp = 'CARI' by default.
        SOR = ""
        SOR = "Select a_adi"
        SOR = SOR & " FROM " & KUL.tfrm & "carihg"
        SOR = SOR & " WHERE (a_adi = N'CARI')"
        T = SQL_TABLO(SOR, "T", False, False, False)
        If NULA(T, 0, "a_adi") = "CARI" Then
            TextBox21.Text = "CARI"
        End If

        SOR = ""
        SOR = "SELECT a_id ,a_adi"
        SOR = SOR & " FROM " & KUL.tfrm & "personel"
        SOR = SOR & " WHERE (a_statu = N'Aktif')"
        SOR = SOR & " ORDER BY a_adi"
        T = SQL_TABLO(SOR, "F", False, False, False)
        ' The row with id 0 is appended after the sorted query, so "Hiçbiri" appears last.
        ' ADRES_ETIKET reads a lone 0 selection as no personnel filter.
        T.Rows.Add(0, "Hiçbiri")
        CB_PERSONEL.Ekle_Data(T, "a_id", "a_adi", True)

        ' The currency list skips id 0 and is ordered by id.
        Dim sor_ As String = ""
        sor_ = "SELECT  a_id, a_kod"
        sor_ = sor_ & " FROM tbl_doviz"
        sor_ = sor_ & " WHERE a_id<>0"
        sor_ = sor_ & " ORDER BY a_id"
        T = SQL_TABLO(sor_, "T", False, False, False)

        LCD_doldur(T, "a_id", "a_kod", CB_Doviz)

        Me.Location = New Point(0, 0)

        CGrp.Init()

        Lisan_Yukle("T-SET", Me)

    End Sub

    ''' <summary>
    ''' Every fragment is reset first, so a filter cleared on the form does not survive from an
    ''' earlier run.
    ''' </summary>
    Public Sub kriter()
        b_a = ""
        tar = ""
        b_atop = ""
        risk = ""
        cari = ""
        mtur = ""
        mgr = ""
        kr_sehir = ""
        kr_seviye = ""

        If TextBox4.Text <> "" Then
            kr_sehir = " AND (dbo." & KUL.tfrm & "cari.a_fsehir = N'" & TextBox4.Text.Replace("'", "''") & "') "
        Else
            kr_sehir = " "
        End If

        If ComboBox6.Text <> XL_Tumu Then
            ' For example, "İyi" at index 2 gives a_seviye = 1.
            kr_seviye = " AND (dbo." & KUL.tfrm & "cari.a_seviye = " & ComboBox6.SelectedIndex - 1 & ") "
        Else
            kr_seviye = " "
        End If

        ' The date range uses TextBox5 and TextBox6, which form_ilkle sets to the current year,
        ' after TTAR.TR2UK converts them.
        tar = " AND dbo." & KUL.tper & "nakitgc.a_tarih BETWEEN N'" & TTAR.TR2UK(TextBox5.Text).Replace("'", "''") & "' AND N'" & TTAR.TR2UK(TextBox6.Text).Replace("'", "''") & "'"
        If ComboBox1.Text = Sozlukde_Bul("Borçlu", L_LISAN) Then b_a = " AND (a_bakiyetur = N'B')"
        If ComboBox1.Text = Sozlukde_Bul("Alacaklı", L_LISAN) Then b_a = " AND (a_bakiyetur = N'A')"
        If ComboBox1.Text = XL_Tumu Then b_a = ""
        ' "Bakiyesiz" drops the balance-type filter and instead requires a zero balance through
        ' b_atop.
        If ComboBox1.Text = Sozlukde_Bul("Bakiyesiz", L_LISAN) Then
            b_a = ""
            b_atop = "AND (dbo." & KUL.tfrm & "cari.a_bakiye = 0)"
        End If
        ' This applies only when ComboBox3 holds nothing but spaces and <, >, = characters, and
        ' when it applies it replaces the zero-balance condition. For example, ">" with "1500"
        ' gives a_bakiye > 1500. Val turns non-numeric text into 0.
        If TextBox1.Text <> "" And ComboBox3.Text.Trim(" "c, "<"c, ">"c, "="c) = "" Then b_atop = "AND (dbo." & KUL.tfrm & "cari.a_bakiye " & ComboBox3.Text & " " & Val(TextBox1.Text) & ")"

        ' Risk conditions compare the balance with a_risklim, and only while ComboBox5 is enabled.
        If ComboBox5.Enabled Then
            If ComboBox5.Text = Sozlukde_Bul("Borcu Risk Limitini Aşanlar", L_LISAN) Then risk = " AND (dbo." & KUL.tfrm & "cari.a_bakiye > dbo." & KUL.tfrm & "cari.a_risklim)"
            If ComboBox5.Text = Sozlukde_Bul("Borcu Risk Limitinin Altında Olanlar", L_LISAN) Then risk = " AND (dbo." & KUL.tfrm & "cari.a_bakiye < dbo." & KUL.tfrm & "cari.a_risklim)"
            If ComboBox5.Text = Sozlukde_Bul("Borcu Risk Limitine Eşit olanlar", L_LISAN) Then risk = " AND (dbo." & KUL.tfrm & "cari.a_bakiye = dbo." & KUL.tfrm & "cari.a_risklim)"

        End If
        ' The code range is used only when both ends are filled. BETWEEN compares the codes as
        ' text and includes both ends.
        If TextBox2.Text <> "" And TextBox3.Text <> "" Then cari = " AND (dbo." & KUL.tfrm & "cari.a_kod BETWEEN N'" & TextBox2.Text.Replace("'", "''") & "' AND N'" & TextBox3.Text.Replace("'", "''") & "')"
        If TextBox20.Text <> "" Then mtur = " AND (dbo." & KUL.tfrm & "cari.a_htur = N'" & TextBox20.Text.Replace("'", "''") & "')"
        If TextBox21.Text <> "" Then mgr = " AND (dbo." & KUL.tfrm & "cari.a_hgrp = N'" & TextBox21.Text.Replace("'", "''") & "')"

    End Sub
    ''' <summary>
    ''' Items are added without clearing the lists, so a second call would duplicate every entry.
    ''' The empty first item of ComboBox3 and of ComboBox5 means no operator and no risk filter.
    ''' </summary>
    Public Sub form_ilkle()

        ComboBox1.Items.Add(Sozlukde_Bul("Borçlu", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Alacaklı", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Bakiyesiz", L_LISAN))
        ComboBox1.Items.Add(XL_Tumu)

        ComboBox3.Items.Add("")
        ComboBox3.Items.Add("=")
        ComboBox3.Items.Add(">")
        ComboBox3.Items.Add("<")

        ComboBox4.Items.Add(Sozlukde_Bul("Cari Hesap Ekstresi", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Cari Hesap Ekstresi Bakiyeli", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Çoklu Cari Hesap Ekstresi Bakiyeli", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Cari Hesap Ektresi Stok Detaylı", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Cari Hesap Ektresi Stok Detaylı Özet", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Cari Hesap Toplamı", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Cari Hesap Toplamı (Tarih)", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Cari Hesap Toplamı (Tarih) Devirli", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Adres Etiket Basımı", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Cari Hesap Listesi", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Cari Hesap Vade Farkı Raporu", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Cari Hesap Açık / Kredi İşlem Raporu", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Hareket Görmeyen Cariler", L_LISAN))

        ComboBox2.Items.Add(Sozlukde_Bul("Cari Hesap Koduna Göre", L_LISAN))
        ComboBox2.Items.Add(Sozlukde_Bul("Cari Hesap Adına Göre", L_LISAN))
        ComboBox2.Items.Add(Sozlukde_Bul("Bakiyeye Göre", L_LISAN))

        ComboBox5.Items.Add("")
        ComboBox5.Items.Add(Sozlukde_Bul("Borcu Risk Limitini Aşanlar", L_LISAN))
        ComboBox5.Items.Add(Sozlukde_Bul("Borcu Risk Limitinin Altında Olanlar", L_LISAN))
        ComboBox5.Items.Add(Sozlukde_Bul("Borcu Risk Limitine Eşit olanlar", L_LISAN))
        TextBox5.Text = "01.01." & Now.Year
        TextBox6.Text = "31.12." & Now.Year

        ComboBox4.Text = Sozlukde_Bul("Cari Hesap Ekstresi", L_LISAN)
        ComboBox2.Text = Sozlukde_Bul("Cari Hesap Koduna Göre", L_LISAN)

    End Sub
End Class
