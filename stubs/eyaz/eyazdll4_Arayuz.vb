' Stands in for the maker's library eyaz (module eyazdll4): dialogs, the language dictionary, the shared texts and
' the small screen helpers (date boxes, list filling, grid column layouts), written from the program's callers.
Imports System.Globalization
Imports SqlServer

Namespace eyaz
    Partial Public Module eyazdll4

        '---------------------------------------------------------------- sabit metinler
        Public X_ON As Boolean = True
        Public X_OFF As Boolean = False
        Public X_YENI_KAYIT As String = "Yeni Kayıt"
        Public X_ESKI_KAYIT As String = "Eski Kayıt"
        Public XL_Evet As String = "Evet"
        Public XL_Hayir As String = "Hayır"
        Public XL_Tamam As String = "Tamam"
        Public XL_Tumu As String = "Tümü"
        Public XL_Aktif As String = "Aktif"
        Public XL_Pasif As String = "Pasif"
        Public XL_ONAYLA As String = "Onayla"
        Public XL_ONAYIPTAL As String = "Onay İptal"
        Public XL_ONAYLI As String = "Onaylı"
        Public XL_ONAYSIZ As String = "Onaysız"
        ' stock types, in the order of their numbers (1 to 11)
        Public XL_MALZEME As String = "Malzeme"
        Public XL_MAMUL As String = "Mamul"
        Public XL_Y_MAMUL As String = "Yarı Mamul"
        Public XL_HAMMADDE As String = "Hammadde"
        Public XL_HIZMET As String = "Hizmet"
        Public XL_INDIRIM As String = "İndirim"
        Public XL_MASRAF As String = "Masraf"
        Public XL_DEPOZIT As String = "Depozit"
        Public XL_DEMIRBAS As String = "Demirbaş"
        Public XL_ESER As String = "Eser"
        Public XL_PAKET As String = "Paket"
        ' warehouse kinds
        Public XL_DEPOMERKEZ As String = "Merkez Depo"
        Public XL_DEPOREZERV As String = "Rezerv Depo"
        Public XL_DEPOTALI As String = "Tali Depo"
        ' the choices of the stock card's movement list, the account plan's kinds and the bank kinds
        Public LX_ISLEMSEC As String = "İşlem Seçiniz"
        Public LX_ALISBUL As String = "Alışları Bul"
        Public LX_SATISBUL As String = "Satışları Bul"
        Public LX_TUMGIRIS As String = "Tüm Girişler"
        Public LX_TUMCIKIS As String = "Tüm Çıkışlar"
        Public LX_YAZDIR As String = "Yazdır"
        Public LX_MUHANAHESAP As String = "Ana Hesap"
        Public LX_MUHTALIHESAP As String = "Tali Hesap"
        Public LX_BANKATICARI As String = "Ticari"
        Public LX_BANKAKREDI As String = "Kredi"
        ''' <summary>The collation clause the program's CREATE TABLE texts put after text columns (none on this server).</summary>
        Public XL_SQL_DIL As String = ""
        ' price kinds: the leading number is the kind that FIYAT_BUL_X takes
        Public XL_Fiyat00 As String = "0 Kart Satış Fiyatı"
        Public XL_Fiyat01 As String = "1 Kart Alış Fiyatı"
        Public XL_Fiyat02 As String = "2 Son Satış Fiyatı"
        Public XL_Fiyat03 As String = "3 Son Alış Fiyatı"
        Public XL_Fiyat04 As String = "4 Bu Cariye Son Satış Fiyatı"
        Public XL_Fiyat05 As String = "5 Bu Cariden Son Alış Fiyatı"
        Public XL_Fiyat06 As String = "6 Ortalama Satış Fiyatı"
        Public XL_Fiyat07 As String = "7 Ortalama Alış Fiyatı"
        Public XL_Fiyat08 As String = "8 Krt.Sat.Fiy + %FÇ"
        Public XL_Fiyat09 As String = "9 Krt.Al.Fiy + %FÇ"
        Public XL_Fiyat10 As String = "10 Son.Sat.Fiy + %FÇ"
        Public XL_Fiyat11 As String = "11 Son.Al.Fiy + %FÇ"
        Public XL_Fiyat12 As String = "12 Son Satış Net Fiyat"
        Public XL_Fiyat13 As String = "13 Son Alış Net Fiyat"
        Public XL_Fiyat14 As String = "14 Bu Cariye Son Satış Net Fiyat"
        Public XL_Fiyat15 As String = "15 Bu Cariden Son Alış Net Fiyat"
        Public XL_Fiyat16 As String = "16 Özel Fiyat 1"
        Public XL_Fiyat17 As String = "17 Özel Fiyat 2"
        Public XL_Fiyat18 As String = "18 Özel Fiyat 3"
        Public XL_Fiyat19 As String = "19 Özel Fiyat 4"
        Public XL_Fiyat20 As String = "20 Özel Fiyat 5"
        Public XL_Fiyat21 As String = "21 Özel Fiyat 6"
        Public XL_Fiyat22 As String = "22 Ortalama Alış Birim Fiyat Kdvsiz"
        Public XL_Fiyat23 As String = "23 Ortalama Satış Birim Fiyat Kdvsiz"
        Public XL_Fiyat24 As String = "24 Ortalama Alış Birim Fiyat Kdvli"
        Public XL_Fiyat25 As String = "25 Ortalama Satış Birim Fiyat Kdvli"
        Public XL_Fiyat26 As String = "26 Liste Satış Fiyatı"
        Public XL_Fiyat27 As String = "27 Liste Alış Fiyatı"
        Public XL_Fiyat28 As String = "28 İlk Giren İlk Çıkar Maliyeti"
        Public XL_Fiyat29 As String = "29 Son Giren İlk Çıkar Maliyeti"
        Public XL_Fiyat30 As String = "30 Yürüyen Ağırlıklı Ortalama Maliyet"
        Public XL_Fiyat31 As String = "31 Üretim Maliyeti"
        Public XL_Fiyat32 As String = "32 Ağırlıklı Ortalama Maliyet"

        ''' <summary>Alignments that X_Kolon_Ekle takes for a column's cells.</summary>
        Public Enum DGHC
            Sol = DataGridViewContentAlignment.MiddleLeft
            DuzOrtala = DataGridViewContentAlignment.MiddleCenter
            Saga = DataGridViewContentAlignment.MiddleRight
        End Enum

        ''' <summary>Cell alignments, with the values of DevExpress.Utils.HorzAlignment, so either passes for the other.</summary>
        Public Enum HorzAlignment
            [Default] = 0
            Near = 1
            Center = 2
            Far = 3
        End Enum

        '---------------------------------------------------------------- sorular
        ''' <summary>
        ''' Test hook: when set, SORU and MKUTU show no dialog and return what it gives for (baslik, metin, tip);
        ''' tip is "T" (OK only), "EH" (yes/no, yes first) or "HE" (yes/no, no first). Nothing in the program sets it.
        ''' </summary>
        Public SORU_Cevaplayici As Func(Of String, String, String, String) = Nothing

        ''' <summary>Shows metin under baslik: tip "T" answers XL_Tamam, "EH"/"HE" answer XL_Evet or XL_Hayir.</summary>
        Public Function SORU(ByVal baslik As String, ByVal metin As String, Optional ByVal tip As String = "T") As String
            If tip Is Nothing Then tip = "T"
            tip = tip.ToUpperInvariant
            If SORU_Cevaplayici IsNot Nothing Then Return SORU_Cevaplayici(baslik, metin, tip)
            Dim b As MessageBoxButtons = MessageBoxButtons.OK
            Dim ilk As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1
            Dim simge As MessageBoxIcon = MessageBoxIcon.Information
            If tip = "EH" OrElse tip = "HE" Then
                b = MessageBoxButtons.YesNo
                simge = MessageBoxIcon.Question
                If tip = "HE" Then ilk = MessageBoxDefaultButton.Button2
            End If
            Dim c As DialogResult = MessageBox.Show(Sozlukde_Bul(metin, L_LISAN), Sozlukde_Bul(baslik, L_LISAN), b, simge, ilk)
            If b = MessageBoxButtons.OK Then Return XL_Tamam
            Return If(c = DialogResult.Yes, XL_Evet, XL_Hayir)
        End Function

        ''' <summary>As SORU with the text first and the title last.</summary>
        Public Function MKUTU(ByVal metin As String, Optional ByVal tip As String = "T", Optional ByVal baslik As String = "Bilgi") As String
            Return SORU(baslik, metin, tip)
        End Function

        ''' <summary>The wait cursor on a form (durum 1) or the normal one (durum 0).</summary>
        Public Sub FARE(ByVal form As Control, Optional ByVal durum As Integer = 0)
            Dim imlec As Cursor = If(durum = 1, Cursors.WaitCursor, Cursors.Default)
            If form IsNot Nothing Then form.Cursor = imlec
            Cursor.Current = imlec
        End Sub

        ''' <summary>Opens a help page of the program's help folder (appSettings "YARDIM", else the folder Yardim beside the exe).</summary>
        Public Sub YARDIM_CAGIR(ByVal sayfa As String)
            Dim klasor As String = Ayar_Oku("YARDIM")
            If klasor = "" Then klasor = IO.Path.Combine(Application.StartupPath, "Yardim")
            Dim yol As String = IO.Path.Combine(klasor, sayfa)
            If Not IO.File.Exists(yol) Then
                MKUTU("Yardım sayfası bulunamadı : " & sayfa, "T", "Uyarı")
                Exit Sub
            End If
            Try
                Process.Start(yol)
            Catch ex As Exception
                MKUTU(ex.Message, "T", "Uyarı")
            End Try
        End Sub

        '---------------------------------------------------------------- dil
        ''' <summary>The language the screens show: "TURKCE", or the name of an L_SOZLUK column without its a_ (ENGLISH ...).</summary>
        Public L_LISAN As String = If(Ayar_Oku("L_LISAN") = "", "TURKCE", Ayar_Oku("L_LISAN"))
        Private Sozluk As Dictionary(Of String, String)
        Private Sozluk_Dili As String = ""

        Private Function Turkce_mi(ByVal lisan As String) As Boolean
            Return lisan Is Nothing OrElse lisan = "" OrElse lisan.ToUpperInvariant = "TURKCE" OrElse lisan.ToUpperInvariant = "TÜRKÇE"
        End Function

        ''' <summary>Loads the dictionary (L_SOZLUK: a_code, a_turkce, one column a_xxx a language) of a language once.</summary>
        Private Function Sozluk_Al(ByVal lisan As String) As Dictionary(Of String, String)
            If Sozluk IsNot Nothing AndAlso Sozluk_Dili = lisan Then Return Sozluk
            Dim s As New Dictionary(Of String, String)
            Dim kolon As String = "a_" & lisan.ToLowerInvariant
            Dim t As DataTable = SQL_TABLO_NoMsg(B_SQL, "SELECT a_code, a_turkce, " & kolon & " AS karsilik FROM L_SOZLUK")
            For i As Integer = 0 To t.Rows.Count - 1
                Dim k As String = NULA(t, i, "karsilik")
                If k <> "" Then
                    s(NULA(t, i, "a_turkce")) = k
                    s("#" & NULA(t, i, "a_code")) = k
                End If
            Next
            Sozluk = s
            Sozluk_Dili = lisan
            Return s
        End Function

        ''' <summary>The text in the given language; the Turkish text itself when the language is Turkish or it has no entry.</summary>
        Public Function Sozlukde_Bul(ByVal metin As String, Optional ByVal lisan As String = Nothing) As String
            If metin Is Nothing Then Return ""
            If lisan Is Nothing Then lisan = L_LISAN
            If Turkce_mi(lisan) OrElse metin.Trim = "" Then Return metin
            Dim k As String = Nothing
            If Sozluk_Al(lisan).TryGetValue(metin, k) Then Return k
            Return metin
        End Function

        ''' <summary>Puts the form's captions (L_LISAN table: a_proje, a_formadi, a_nesneadi, a_id = dictionary code) in the session's language.</summary>
        Public Sub Lisan_Yukle(ByVal proje As String, ByVal form As Control)
            If form Is Nothing OrElse Turkce_mi(L_LISAN) Then Exit Sub
            Dim t As DataTable
            Try
                t = Veritabani.Tablo(B_SQL, "SELECT a_nesneadi, a_nesnetext, a_id FROM L_LISAN WHERE a_proje = @PROJE AND a_formadi = @FORM", "@PROJE", proje, "@FORM", form.Name)
            Catch ex As Exception
                Hata_Yaz(B_SQL, "L_LISAN " & form.Name, ex, False)
                Exit Sub
            End Try
            Dim s As Dictionary(Of String, String) = Sozluk_Al(L_LISAN)
            For i As Integer = 0 To t.Rows.Count - 1
                Dim k As String = Nothing
                If Not s.TryGetValue("#" & NULA(t, i, "a_id"), k) AndAlso Not s.TryGetValue(NULA(t, i, "a_nesnetext"), k) Then Continue For
                Dim ad As String = NULA(t, i, "a_nesneadi")
                If ad = form.Name Then
                    form.Text = k
                Else
                    For Each c As Control In form.Controls.Find(ad, True)
                        c.Text = k
                    Next
                End If
            Next
        End Sub

        ''' <summary>The form's stored look: nothing is stored for it on this stand-in, so the designer's look stays.</summary>
        Public Sub Ozellik_Yukle(ByVal proje As String, ByVal form As Control)
        End Sub

        '---------------------------------------------------------------- ekran yardımcıları
        ''' <summary>
        ''' Binds a list or combo box to a table: the deger column is the value, the metin column is shown. With ilk_metin
        ''' a first entry (ilk_deger, ilk_metin) such as "Tümü" comes before the table's rows.
        ''' </summary>
        Public Sub LCD_doldur(ByVal tablo As DataTable, ByVal deger As String, ByVal metin As String, ByVal kutu As Object,
                              Optional ByVal ilk_deger As Object = Nothing, Optional ByVal ilk_metin As String = Nothing)
            If ilk_metin IsNot Nothing AndAlso tablo.Columns.Contains(deger) AndAlso tablo.Columns.Contains(metin) Then
                tablo = tablo.Copy
                Dim r As DataRow = tablo.NewRow
                r(deger) = Convert.ChangeType(ilk_deger, tablo.Columns(deger).DataType)
                r(metin) = ilk_metin
                tablo.Rows.InsertAt(r, 0)
            End If
            Secim_Cevirisi_Kur()
            kutu.DataSource = Nothing
            kutu.DisplayMember = metin
            kutu.ValueMember = deger
            kutu.DataSource = tablo
        End Sub

        '---------------------------------------------------------------- seçili değer (Mono)
        ' The program sets the boxes that LCD_doldur binds through SelectedValue with Int32, Int64, Double and String
        ' values. .NET finds the row through the bound list, which turns the value into the column's type; Mono's
        ' ListControl compares value.Equals(item) with no conversion, so a "70" or a Long finds no Int32 row and the box
        ' is left with no selection. Under Mono the setter gets a prefix (Harmony, a runtime patch library) that turns
        ' the value into the bound column's type first, as .NET does.
        Private Secim_Cevirisi_Kuruldu As Boolean

        Private Sub Secim_Cevirisi_Kur()
            If Secim_Cevirisi_Kuruldu OrElse Type.GetType("Mono.Runtime") Is Nothing Then Exit Sub
            Secim_Cevirisi_Kuruldu = True
            Dim h As New HarmonyLib.Harmony("eyaz.LCD_doldur")
            h.Patch(GetType(ListControl).GetProperty("SelectedValue").GetSetMethod(),
                    prefix:=New HarmonyLib.HarmonyMethod(GetType(eyazdll4).GetMethod("Secim_Degeri_Cevir",
                        Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic)))
        End Sub

        Private Sub Secim_Degeri_Cevir(ByVal __instance As ListControl, ByRef value As Object)
            If value Is Nothing OrElse TypeOf value IsNot IConvertible OrElse __instance.DataSource Is Nothing OrElse
               __instance.BindingContext Is Nothing OrElse __instance.ValueMember = "" Then Exit Sub
            Dim ozellik = __instance.BindingContext(__instance.DataSource).GetItemProperties().Find(__instance.ValueMember, True)
            If ozellik Is Nothing OrElse ozellik.PropertyType Is value.GetType OrElse ozellik.PropertyType Is GetType(Object) Then Exit Sub
            Try
                value = Convert.ChangeType(value, ozellik.PropertyType, CultureInfo.InvariantCulture)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
            End Try
        End Sub

        ''' <summary>Pads or cuts a text to a width: "SOL" left, "SAG" right, "ORT" centred.</summary>
        Public Function Yasla(ByVal metin As Object, ByVal genislik As Integer, Optional ByVal yon As String = "SOL") As String
            Dim s As String = If(metin Is Nothing OrElse IsDBNull(metin), "", CStr(metin))
            If s.Length >= genislik Then Return s.Substring(0, genislik)
            Select Case UCase(yon)
                Case "SAG", "SAĞ"
                    Return s.PadLeft(genislik)
                Case "ORT"
                    Return s.PadLeft(s.Length + (genislik - s.Length) \ 2).PadRight(genislik)
                Case Else
                    Return s.PadRight(genislik)
            End Select
        End Function

        ''' <summary>True when the key may go into a number box: digits, one sign, separators, control keys.</summary>
        Public Function filtre_s(ByVal kutu As Object, ByVal tus As Char) As Boolean
            If Char.IsControl(tus) OrElse Char.IsDigit(tus) Then Return True
            Return tus = "."c OrElse tus = ","c OrElse tus = "-"c
        End Function

        ''' <summary>The text of a date box as dd.MM.yyyy: a day and month alone take this year; "" when it is no date.</summary>
        Public Function tarih_mi(ByVal kutu As Object) As String
            Dim s As String = If(TypeOf kutu Is Control, CType(kutu, Control).Text, CStr(kutu)).Trim
            If s = "" Then Return ""
            Dim p() As String = s.Split("."c, "/"c, "-"c)
            If p.Length = 2 AndAlso IsNumeric(p(0)) AndAlso IsNumeric(p(1)) Then s = s & "." & Date.Today.Year
            Return TTAR.KTAR(s)
        End Function

        ''' <summary>Only digits and dots go into a date box; Enter writes the date in full.</summary>
        Public Sub KeyPress_DATE(ByVal kutu As Object, ByVal e As KeyPressEventArgs)
            If e.Handled Then Exit Sub
            If e.KeyChar = ChrW(13) Then
                Dim t As String = tarih_mi(kutu)
                If t <> "" Then kutu.Text = t
                Exit Sub
            End If
            If Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar) OrElse e.KeyChar = "."c Then Exit Sub
            e.Handled = True
        End Sub

        ''' <summary>In a date box: Up or + the next day, Down or - the day before, F2 today.</summary>
        Public Sub KeyDown_DATE(ByVal kutu As Object, ByVal e As KeyEventArgs)
            Dim d As Date
            Select Case e.KeyCode
                Case Keys.F2
                    kutu.Text = TTAR.TARIH() : e.Handled = True
                Case Keys.Up, Keys.Add, Keys.Down, Keys.Subtract
                    If Not TTAR.Coz(kutu.Text, d) Then d = Date.Today
                    d = d.AddDays(If(e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Add, 1, -1))
                    kutu.Text = d.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture)
                    e.Handled = True
                    e.SuppressKeyPress = True
            End Select
        End Sub

        ''' <summary>
        ''' The start (hangi 1) or end (hangi 2) date that the user saved for a form in tbl_TarFil (A_FTARIH):
        ''' a base (01 Bugün, 02 Yılın Başı, 03 Yılın Sonu, 04 Ayın Başı, 05 Ayın Sonu) moved by a number of days,
        ''' weeks, months or years. Without a saved row: today.
        ''' </summary>
        Public Function TARIH_FILTE_OKU(ByVal hangi As Integer, ByVal form_adi As String) As String
            Dim t As DataTable
            Try
                t = Veritabani.Tablo(B_SQL, "SELECT a_deger1, a_fonks1, a_sabit1, a_deger2, a_fonks2, a_sabit2 FROM tbl_TarFil WHERE a_projeadi = @PROJE AND a_formadi = @FORM AND a_user = @USER",
                                     "@PROJE", "GALBEREX", "@FORM", form_adi, "@USER", CLng(Val(KUL.KOD)))
            Catch ex As Exception
                Hata_Yaz(B_SQL, "tbl_TarFil " & form_adi, ex, False)
                Return TTAR.TARIH()
            End Try
            Dim d As Date = Date.Today
            If t.Rows.Count = 0 Then Return TTAR.TARIH()
            Dim n As String = If(hangi = 2, "2", "1")
            Select Case Left(NULA(t, 0, "a_deger" & n), 2)
                Case "02" : d = New Date(d.Year, 1, 1)
                Case "03" : d = New Date(d.Year, 12, 31)
                Case "04" : d = New Date(d.Year, d.Month, 1)
                Case "05" : d = New Date(d.Year, d.Month, Date.DaysInMonth(d.Year, d.Month))
            End Select
            Dim sabit As Integer = CInt(NULN(t, 0, "a_sabit" & n))
            Dim fonks As String = NULA(t, 0, "a_fonks" & n)
            If fonks.StartsWith("-") Then sabit = -sabit
            Select Case fonks.TrimStart("+"c, "-"c)
                Case "Gün" : d = d.AddDays(sabit)
                Case "Hafta" : d = d.AddDays(7 * sabit)
                Case "Ay" : d = d.AddMonths(sabit)
                Case "Yıl" : d = d.AddYears(sabit)
            End Select
            Return d.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>Saves a grid's column order, widths and visibility for the user in tbl_DGV_COL_SET.</summary>
        Public Sub Tablo_Kolon_Kaydet(ByVal ad As String, ByVal izgara As DataGridView, ByVal form As Control)
            If izgara Is Nothing OrElse form Is Nothing Then Exit Sub
            Dim kullanici As Long = CLng(Val(KUL.KOD))
            Try
                Veritabani.Calistir(B_SQL, "DELETE FROM tbl_DGV_COL_SET WHERE a_proje = @PROJE AND a_form = @FORM AND a_dgvname = @DGV AND a_userid = @USER",
                                    "@PROJE", "T-SET", "@FORM", form.Name, "@DGV", ad, "@USER", kullanici)
                For Each k As DataGridViewColumn In izgara.Columns
                    Veritabani.Calistir(B_SQL, "INSERT INTO tbl_DGV_COL_SET (a_proje, a_form, a_dgvname, a_userid, a_kolon, a_sira, a_genislik, a_gorunur) VALUES (@PROJE, @FORM, @DGV, @USER, @KOLON, @SIRA, @GEN, @GOR)",
                                        "@PROJE", "T-SET", "@FORM", form.Name, "@DGV", ad, "@USER", kullanici, "@KOLON", k.Name, "@SIRA", k.DisplayIndex, "@GEN", k.Width, "@GOR", If(k.Visible, 1, 0))
                Next
            Catch ex As Exception
                Hata_Yaz(B_SQL, "tbl_DGV_COL_SET " & form.Name, ex, True)
            End Try
        End Sub

        ''' <summary>Forgets a grid's saved column layout for the user.</summary>
        Public Sub Tablo_Kolon_Sil(ByVal ad As String, ByVal izgara As DataGridView, ByVal form As Control)
            If form Is Nothing Then Exit Sub
            Kos("DELETE FROM tbl_DGV_COL_SET WHERE a_proje = @PROJE AND a_form = @FORM AND a_dgvname = @DGV AND a_userid = @USER",
                "@PROJE", "T-SET", "@FORM", form.Name, "@DGV", ad, "@USER", CLng(Val(KUL.KOD)))
        End Sub

        ''' <summary>Puts back the column layout that Tablo_Kolon_Kaydet saved (nothing when none is saved).</summary>
        Public Sub KOLON_OKU(ByVal ad As String, ByVal izgara As DataGridView, ByVal form As Control)
            If izgara Is Nothing OrElse form Is Nothing Then Exit Sub
            Dim t As DataTable
            Try
                t = Veritabani.Tablo(B_SQL, "SELECT a_kolon, a_sira, a_genislik, a_gorunur FROM tbl_DGV_COL_SET WHERE a_proje = @PROJE AND a_form = @FORM AND a_dgvname = @DGV AND a_userid = @USER ORDER BY a_sira",
                                     "@PROJE", "T-SET", "@FORM", form.Name, "@DGV", ad, "@USER", CLng(Val(KUL.KOD)))
            Catch ex As Exception
                Hata_Yaz(B_SQL, "tbl_DGV_COL_SET " & form.Name, ex, False)
                Exit Sub
            End Try
            For i As Integer = 0 To t.Rows.Count - 1
                Dim k As String = NULA(t, i, "a_kolon")
                If Not izgara.Columns.Contains(k) Then Continue For
                With izgara.Columns(k)
                    .DisplayIndex = Math.Min(CInt(NULN(t, i, "a_sira")), izgara.Columns.Count - 1)
                    If NULN(t, i, "a_genislik") > 0 Then .Width = CInt(NULN(t, i, "a_genislik"))
                    .Visible = NULN(t, i, "a_gorunur") <> 0
                End With
            Next
        End Sub

    End Module
End Namespace
