' Handles the card window's events. B_BUL_Click builds the list from Liste_Sorgusu plus optional
' filters and binds it to XGrid1, and a double-click or Enter on the grid goes to select, edit or
' inspect, whichever button is enabled first. B_KAYDET_Click inserts or updates the card. KKON's
' Text and Tag carry the new-or-existing state from Yeni_Kayit to the save, and KRTID, set after a
' new card is saved, narrows every later search to that card. Tab changes are allowed only while
' TAB_IZIN is true.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class CEKSENKART

    ''' <summary>Liste sorgusu: kartlar bankası, dövizi, durumu, grubu, carisi ve takas / teminat bankasıyla (kolonlar Load'daki XGrid1 alanlarıdır).</summary>
    Private ReadOnly Property Liste_Sorgusu As String
        Get
            ' The card table keeps its own name (no alias): the search fields in CB_Alanlar are written with it.
            Return ("SELECT K.a_id, K.a_key, K.a_tur AS TUR, K.a_vadetar AS VTAR, K.a_tanzimtar AS TANTAR, K.a_portno AS PNOSU, K.a_ilsube AS ILSUBE," &
                " K.a_odyeri AS ODEYER, K.a_serino AS SERINO, K.a_borclu AS BORCLU, K.a_kefil1 AS KEFIL1, K.a_kefil2 AS KEFIL2, K.a_tutar AS TUTAR," &
                " K.a_banka AS BANKA, K.a_sube AS SUBESI, K.a_hesap AS HESABI, K.a_puladet AS PULADET, K.a_bankaid AS BANKID, TBANKA.a_kod AS BANKKOD," &
                " TBANKA.a_adi AS BANKADI, K.a_did AS DOVID, TDOVIZ.a_kod AS DOVKOD, K.a_dkur AS DOVKUR, K.a_dtut AS DOVTUT, K.a_vnosu AS VNO," &
                " K.a_vdairesi AS VDA, K.a_tcnosu AS TCNO, K.a_iban AS IBAN, K.a_durum AS DURUMID, TDURUM.a_adi AS DURUMU, K.a_cuser AS CUSER," &
                " K.a_cdate AS CDATE, K.a_muser AS MUSER, K.a_mdate AS MDATE, K.a_grpid AS KRTGRPID, TBL_KGRP.a_adi AS KRTGRPADI, K.a_cid AS CARIID," &
                " TCARI.a_kod AS CARIKOD, TCARI.a_adi AS CARIADI, K.a_partah, K.a_devir, TTAKAS.a_kod AS a_takasbnkkod, TTAKAS.a_adi AS a_takasbnkadi" &
                " FROM " & KUL.tper & "cskart AS K" &
                " LEFT OUTER JOIN " & KUL.tfrm & "banka AS TBANKA ON K.a_bankaid = TBANKA.a_id" &
                " LEFT OUTER JOIN tbl_doviz AS TDOVIZ ON K.a_did = TDOVIZ.a_id" &
                " LEFT OUTER JOIN " & KUL.tper & "csdurum AS TDURUM ON K.a_durum = TDURUM.a_id" &
                " LEFT OUTER JOIN " & KUL.tper & "cskrtgrp AS TBL_KGRP ON K.a_grpid = TBL_KGRP.a_id" &
                " LEFT OUTER JOIN " & KUL.tfrm & "cari AS TCARI ON K.a_cid = TCARI.a_id" &
                " LEFT OUTER JOIN " & KUL.tfrm & "banka AS TTAKAS ON K.a_tahtembanka = TTAKAS.a_id").Replace("cskart AS K ", "cskart ").Replace("K.a_", KUL.tper & "cskart.a_")
        End Get
    End Property

    ''' <summary>
    ''' Bul: CB_Alanlar'daki alan CB_Kriter'deki koşulla Tm_Arama'daki değere göre (Benzer: ile başlayan); isteğe göre
    ''' vade tarihi (TbTarih1 - TbTarih2) ve tutar (TNsayi1 - TNsayi2) aralığı. Bulunan kayıt sayısı Label8'e.
    ''' </summary>
    Public Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        Dim SQL As String = Liste_Sorgusu
        Dim ALAN As String = CB_Alanlar.SelectedValue & ""
        Dim PRM As New List(Of Object)
        Dim KOSUL As New List(Of String)
        Dim METIN As String = Tm_Arama.Metin.Text
        ' With "Benzer" an empty search text adds no condition at all, but every other operator
        ' still filters even on empty text, for example "= ''".
        If ALAN <> "" And (METIN <> "" Or CB_Kriter.Text <> "Benzer") Then
            If CB_Kriter.Text = "Benzer" Then
                ' The column is cast to text so LIKE also works on numeric and date columns.
                KOSUL.Add("CAST(" & ALAN & " AS NVARCHAR(255)) LIKE @ARA")
                ' This is a prefix match: "AB" becomes "AB%" and finds "ABC" but not "XAB".
                PRM.AddRange({"@ARA", METIN & "%"})
            Else
                Dim OP As String = "="
                Select Case CB_Kriter.Text
                    Case "Eşit Değil" : OP = "<>"
                    Case "Büyük" : OP = ">"
                    Case "Küçük" : OP = "<"
                    Case "Büyük Eşit" : OP = ">="
                    Case "Küçük Eşit" : OP = "<="
                End Select
                ' The value takes the column's own type, read from an empty run of the same query.
                Dim TIP As Type = SqlServer.Veritabani.Tablo(B_SQL, "SELECT " & ALAN & " AS ALAN" & SQL.Substring(SQL.IndexOf(" FROM ")) & " WHERE 1 = 0").Columns("ALAN").DataType
                Dim DEGER As Object = METIN
                If TIP Is GetType(Date) Then
                    ' A text that does not parse as a date stops the whole search here, before any
                    ' query runs.
                    If Not IsDate(METIN) Then MKUTU("Aranan değer bir tarih olmalı.", "T", "Uyarı") : Tm_Arama.Metin.Focus() : Exit Sub
                    DEGER = CDate(METIN)
                ElseIf TIP IsNot GetType(String) Then
                    ' Val reads leading digits only, so "12abc" searches for 12, and text with no
                    ' digits searches for 0.
                    DEGER = Val(V_SIL(METIN))
                End If
                KOSUL.Add(ALAN & " " & OP & " @ARA")
                PRM.AddRange({"@ARA", DEGER})
            End If
        End If
        If CheckBox1.Checked Then
            ' Both ends must parse as dates, otherwise the search stops. BETWEEN includes both
            ' boundary dates.
            If Not IsDate(TbTarih1.TextBox1.Text) Or Not IsDate(TbTarih2.TextBox1.Text) Then MKUTU("Vade tarih aralığı hatalı.", "T", "Uyarı") : Exit Sub
            KOSUL.Add(KUL.tper & "cskart.a_vadetar BETWEEN @V1 AND @V2")
            PRM.AddRange({"@V1", CDate(TbTarih1.TextBox1.Text), "@V2", CDate(TbTarih2.TextBox1.Text)})
        End If
        If CheckBox2.Checked Then
            KOSUL.Add(KUL.tper & "cskart.a_tutar BETWEEN @T1 AND @T2")
            ' The amount range is inclusive too. If TNsayi1 is larger than TNsayi2, no rows match.
            PRM.AddRange({"@T1", TNsayi1.D_Deger, "@T2", TNsayi2.D_Deger})
        End If
        ' KRTID is set by B_KAYDET_Click after a new card is saved, so from then on every search
        ' shows only that card.
        If KRTID <> 0 Then
            KOSUL.Add(KUL.tper & "cskart.a_id = @KID")
            PRM.AddRange({"@KID", KRTID})
        End If
        ' All conditions are joined with AND. With none, the whole card table is listed.
        If KOSUL.Count > 0 Then SQL &= " WHERE " & String.Join(" AND ", KOSUL)
        FARE(Me, 1)
        ' PRM holds alternating name and value pairs. Ordering by due date, then id, keeps cards
        ' with the same due date in a fixed order.
        Dim TBL As DataTable = SqlServer.Veritabani.Tablo(B_SQL, SQL & " ORDER BY " & KUL.tper & "cskart.a_vadetar, " & KUL.tper & "cskart.a_id", PRM.ToArray())
        XGrid1.DataSource = TBL
        FARE(Me, 0)
        Label8.Text = TBL.Rows.Count
        toplam_bul()
        ' Focus goes to the grid when rows are found, so Enter there acts as a double-click, and
        ' back to the search box otherwise.
        If TBL.Rows.Count > 0 Then XGrid1.GridView1.Focus() Else Tm_Arama.Metin.Focus()
    End Sub

    Private Sub Tm_Arama_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles Tm_Arama.xEYAZ_KeyDown
        ' Handled keeps the Enter key from being processed again after the search runs.
        If e.KeyCode = Keys.Enter Then e.Handled = True : B_BUL_Click(sender, e)
    End Sub

    ''' <summary>Seç: seçilen kart çağıran pencereye döner (Tag = "1").</summary>
    Public Sub B_SEC_Click(sender As Object, e As EventArgs) Handles B_SEC.Click
        ' The form is hidden, not disposed, so the caller can still read Tag and the focused grid
        ' row. B_CIKIS_Click, by contrast, disposes the form.
        Me.Tag = "1"
        Me.Visible = False
    End Sub

    Public Sub B_DUZELT_Click(sender As Object, e As EventArgs) Handles B_DUZELT.Click
        Duzelt_Incele("D", 0)
    End Sub

    Public Sub B_INCELE_Click(sender As Object, e As EventArgs) Handles B_INCELE.Click
        Duzelt_Incele("I", 0)
    End Sub

    Public Sub B_CIKIS_Click(sender As Object, e As EventArgs) Handles B_CIKIS.Click
        Me.Tag = "0"
        ' The window is taken off U_YONET by its title before it is disposed.
        genel.U_YONET.CIKART("Çek Senet Kartı")
        Me.Dispose()
    End Sub

    ''' <summary>Çift tık / Enter: seçim açıksa seçer, yoksa düzeltir ya da inceler (açık olan düğmeye göre).</summary>
    Public Sub XGrid1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles XGrid1.XGrid_DoubleClick
        ' The order sets the priority: selection wins over editing, and editing wins over
        ' inspecting.
        If B_SEC.Enabled Then
            B_SEC_Click(sender, e)
        ElseIf B_DUZELT.Enabled Then
            B_DUZELT_Click(sender, e)
        ElseIf B_INCELE.Enabled Then
            B_INCELE_Click(sender, e)
        End If
    End Sub

    Public Sub XGrid1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : XGrid1_XGrid_DoubleClick(sender, e)
    End Sub

    Private Sub XGrid1_XGrid_Click(sender As Object, e As EventArgs) Handles XGrid1.XGrid_Click
        toplam_bul()
    End Sub

    Private Sub CEKSENKART_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If TabControl1.SelectedIndex = 0 Then Tm_Arama.Metin.Focus()
    End Sub

    ''' <summary>Kart sekmesine yalnız düğmeler geçirir (TAB_IZIN).</summary>
    Private Sub TabControl1_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' Every tab change is cancelled, including the user's clicks, until TAB_IZIN is set to
        ' true.
        If TAB_IZIN = False Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Kaydet: yeni kartta portföy numarası başka kartta yoksa kart açılır ve alanlar yazılır (Guncelle "Y"),
    ''' kayıtlı kartta alanlar güncellenir (Guncelle "E"). Vade ve tanzim tarihi, tutar denetlenir.
    ''' </summary>
    Public Sub B_KAYDET_Click(sender As Object, e As EventArgs) Handles B_KAYDET.Click
        If Not IsDate(TB_VTAR.TextBox1.Text) Then MKUTU("Vade tarihi hatalı.", "T", "Uyarı") : TB_VTAR.Focus() : Exit Sub
        If Not IsDate(TB_TANTAR.TextBox1.Text) Then MKUTU("Tanzim tarihi hatalı.", "T", "Uyarı") : TB_TANTAR.Focus() : Exit Sub
        ' A zero or negative amount is refused, after both dates have been checked.
        If TN_TUTAR.D_Deger <= 0 Then MKUTU("Tutar girilmemiş.", "T", "Uyarı") : TN_TUTAR.Focus() : Exit Sub
        ' Tag holds either the string "0" set by Yeni_Kayit or the numeric ID stored after a save,
        ' and Val reads both.
        Dim ID As Long = Val(KKON.Tag & "")
        If KKON.Text = X_YENI_KAYIT Or ID = 0 Then
            If Trim(TM_PNOSU.Metin.Text) = "" Then MKUTU("Portföy nosu girilmemiş.", "T", "Uyarı") : TM_PNOSU.Focus() : Exit Sub
            ' Portfolio numbers are checked for uniqueness only when a card is created. Edits are
            ' not rechecked.
            If SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tper & "cskart WHERE a_portno = @PNO", "@PNO", Trim(TM_PNOSU.Metin.Text)).Rows.Count <> 0 Then
                MKUTU("Portföy Nosu Başka Bir Kayıtta Kullanılmış.", "T", "Uyarı") : TM_PNOSU.Focus() : Exit Sub
            End If
            If Emniyet_Bul() Then
                ' Answering No cancels before any row is written.
                If MKUTU("Aynı borçlu / TC / vergi nosuyla başka kart var. Yine de kaydedilsin mi?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
            End If
            ' Opens a bare row (empty key, status 0, a_devir 'H'). SCOPE_IDENTITY in the same
            ' batch returns its new id, and Guncelle then writes the fields.
            ID = NULN(SqlServer.Veritabani.Tablo(B_SQL, "INSERT INTO " & KUL.tper & "cskart (a_key, a_durum, a_devir) VALUES (@KEY, 0, N'H') SELECT SCOPE_IDENTITY() AS DEGER", "@KEY", ""), 0, "DEGER")
            If ID = 0 Then MKUTU("Kayıt Açılamadı.", "T", "Hata") : Exit Sub
            If Guncelle(ID, "Y") = False Then MKUTU("Kayıt Yapılamadı.", "T", "Hata") : Exit Sub
            ' Switches the form to the existing-card state, so the next save updates this row
            ' instead of inserting another.
            KKON.Text = "ESKİ KAYIT"
            KKON.ForeColor = Color.Red
            KKON.Tag = ID
            KRTID = ID
        Else
            If Guncelle(ID, "E") = False Then MKUTU("Kayıt Yapılamadı.", "T", "Hata") : Exit Sub
        End If
        DETAY_YUKLE(ID)
        MKUTU("Kayıt Tamamlandı.", "T", "Bilgi")
    End Sub

    ''' <summary>Yazdır: bulunan kartların listesi.</summary>
    Public Sub B_YAZDIR_Click(sender As Object, e As EventArgs) Handles B_YAZDIR.Click
        ' Printing goes through the grid control's own print preview, and it is refused when
        ' printing is not available.
        If XGrid1.GridControl1.IsPrintingAvailable = False Then MessageBox.Show("DevExpress.XtraPrinting Kütüpanesi Bulunamadı", "Hata") : Exit Sub
        XGrid1.GridControl1.ShowPrintPreview()
    End Sub

End Class
