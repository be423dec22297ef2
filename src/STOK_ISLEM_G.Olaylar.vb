' Event handlers of the stock entry form: the document search list, next-number preview, warehouse
' picking and lookup, keyboard flow through the header and line fields, and deletion of lines or
' whole documents. A line is entered in steps. The stock code lookup fills TextBox6.Tag, BIRIMLER
' and the price. Enter in the quantity box runs Satir_Hesapla and opens GroupBox5 with RB_Yeni
' checked, so the add/update button writes a new line. Both delete paths refuse stock that has
' serial/lot entries in stokparti (a non-zero a_giren sum). They reverse each line's quantity with
' GC & "-" before the DELETE, while the line can still be read.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class STOK_ISLEM_G

    ''' <summary>
    ''' Bul: ComboBox1'deki türün TextBox1 - TextBox2 arasındaki giriş fişleri (işlem no TextBox4, şubeler CbM_Sube
    ''' süzer) DGV1'e; kolonlar Load'dakilerdir.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Both dates must parse, because CDate converts them below.
        If Not IsDate(TextBox1.Text) Or Not IsDate(TextBox2.Text) Then SORU("Uyarı", "Tarih hatalı.", "T") : TextBox1.Focus() : Exit Sub
        ' Parameters are a flat name/value list, so optional filters can append their own pairs.
        Dim PRM As New List(Of Object) From {"@GC", GC, "@TUR", Val(ComboBox1.SelectedValue & ""), "@T1", CDate(TextBox1.Text), "@T2", CDate(TextBox2.Text)}
        ' The left join keeps documents whose branch is missing. BETWEEN includes both end dates.
        Dim SQL As String = "SELECT M.a_tur, M.a_id, M.a_tarih, M.a_kod, M.a_bno, M.a_ack, M.a_tuttop, S.a_adi AS a_subeadi FROM " & KUL.tper & "stkhmas AS M" &
            " LEFT OUTER JOIN " & KUL.tfrm & "sube AS S ON M.a_sube_id = S.a_id WHERE M.a_gc = @GC AND M.a_tur = @TUR AND M.a_tarih BETWEEN @T1 AND @T2"
        ' The document number filter is an exact match on the trimmed text.
        If Trim(TextBox4.Text) <> "" Then SQL &= " AND M.a_kod = @KOD" : PRM.AddRange({"@KOD", Trim(TextBox4.Text)})
        Dim L As New List(Of String)
        ' Selected branch ids come as comma-separated text, and blank pieces are skipped. Each id
        ' gets its own parameter because L.Count - 1 after the Add equals the name's index. For
        ' example, "3,7" becomes IN (@S0, @S1) with 3 and 7.
        For Each P As String In CbM_Sube.X_Secilenler("ID").Split(","c)
            If Trim(P) = "" Then Continue For
            L.Add("@S" & L.Count) : PRM.AddRange({"@S" & (L.Count - 1), CLng(Val(P))})
        Next
        ' With no branch selected there is no branch filter. Otherwise, documents without a branch
        ' are shown as well.
        If L.Count > 0 Then SQL &= " AND (M.a_sube_id IN (" & String.Join(", ", L) & ") OR M.a_sube_id IS NULL)"
        FARE(Me, 1)
        DGV1.DataSource = SqlServer.Veritabani.Tablo(B_SQL, SQL & " ORDER BY M.a_tarih, M.a_id", PRM.ToArray())
        FARE(Me, 0)
        DGV1.Focus()
    End Sub

    ''' <summary>Sıradaki fiş numarası (türün sayacı, 10 haneye sıfırla doldurulur).</summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' The number is left-padded with zeros to 10 digits, for example "42" becomes
        ' "0000000042". A longer number is kept as is. EVRAK_EKLE keeps this text as a_kod.
        TextBox7.Text = TSAY.MAX_FIS_SG(Val(ComboBox2.SelectedValue & ""), 0)
        If TextBox7.Text.Length < 10 Then TextBox7.Text = New String("0"c, 10 - TextBox7.Text.Length) & TextBox7.Text
        TextBox8.Focus()
    End Sub

    ''' <summary>Yeni fiş: yeni kayıt ekranına döner (Button3 gibi), satırlar boşalır.</summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Button3_Click(sender, e)
    End Sub

    ''' <summary>Depo listesi (TextBox12, F3 de açar).</summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim Y As New A_YARDIM
        Y.YUKLE("AMBAR_Y")
        Y.ShowDialog()
        ' Fields change only when a code was picked. The Tag id is what EVRAK_EKLE checks and
        ' stores.
        If Y.KOD <> "" Then TextBox12.Text = Y.KOD : TextBox12.Tag = Y.ID : Label21.Text = Y.ADI
        Y.Dispose()
        TextBox12.Focus()
    End Sub

    Private Sub TextBox12_LostFocus(sender As Object, e As EventArgs) Handles TextBox12.LostFocus
        ' The id is derived again from the typed code each time focus leaves, so typing overrides
        ' an earlier pick. If the lookup gives no number, the Tag becomes 0 and EVRAK_EKLE refuses
        ' to save.
        TextBox12.Tag = Val(VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox12.Text))
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_adi", TextBox12.Text)
    End Sub

    Private Sub TextBox12_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode = Keys.F3 Then Button12_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Seçili satırları fişten çıkarır: satırın miktarı stoktan ve depodan geri alınır, satır silinir
    ''' (seri / lot girilmiş satır silinmez).
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        If KKON.Text = X_YENI_KAYIT Or DG2.RowCount = 0 Then Exit Sub
        ' Deletion also depends on Kayit_Silebilirmi.
        If Kayit_Silebilirmi(Me) = False Then Exit Sub
        Dim TUR As Long = Val(ComboBox2.SelectedValue & ""), ID As Long = Val(K_ID.Text)
        Dim SIRALAR As New List(Of Long)
        ' Collects the line numbers of all selected rows. When no row is selected, the current row
        ' is used.
        For I As Integer = 0 To DG2.RowCount - 1
            If DG2.Rows(I).Selected Then SIRALAR.Add(DG2.X_NULN(I, "sira"))
        Next
        If SIRALAR.Count = 0 Then SIRALAR.Add(DG2.X_NULN(DG2.X_Secili_Satir, "sira"))
        If MKUTU("Seçilen " & SIRALAR.Count & " adet satır fişden çıkarılacaktır.", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        For Each SIRA As Long In SIRALAR
            Dim PRM As Object() = {"@GC", GC, "@TUR", TUR, "@ID", ID, "@SIRA", SIRA}
            ' A line with lot entries is skipped with a message, and the remaining lines still go
            ' through.
            If NULD(SqlServer.Veritabani.Tablo(B_SQL, "SELECT SUM(a_giren) AS M FROM " & KUL.tfrm & "stokparti WHERE a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA", PRM), 0, "M") <> 0 Then
                MKUTU("Seri Lot Giriş Yapılmış Stok Silinemez", "T", "Uyarı") : Continue For
            End If
            ' The warehouse is read from the line itself, so the reversal hits the warehouse the
            ' quantity was booked to.
            Dim D As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_stok_id, a_ambar_id, a_mik FROM " & KUL.tper & "stkhdet WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA", PRM)
            For S As Integer = 0 To D.Rows.Count - 1
                ' The reversal must run before the DELETE, because it reads the quantities from
                ' the line.
                BG.stok_miktar(NULN(D, S, "a_stok_id"), NULD(D, S, "a_mik"), GC & "-")
                BG.depo_stok_miktar(NULN(D, S, "a_ambar_id"), NULN(D, S, "a_stok_id"), NULD(D, S, "a_mik"), GC & "-")
            Next
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "stkhdet WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA", PRM)
        Next
        ' Reloading and totalling keeps the header's a_tuttop in step with the remaining lines.
        stok_fisi(TUR, ID)
        Toplam_Hesapla()
    End Sub

    ''' <summary>Stok kodu: bulunan stoğun kimliği, adı ve birimleri (BIRIMLER: ad 1-30, çarpan 31-40); F3 stok listesi, Enter miktara geçer.</summary>
    Private Sub TextBox6_LostFocus(sender As Object, e As EventArgs) Handles TextBox6.LostFocus
        ' The stock is looked up by its trimmed code. If nothing matches, the unit list stays
        ' empty and the price is left as it was.
        Dim T As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi, a_birim, a_1birim, a_1brmcar, a_2birim, a_2brmcar, a_afiyat FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", Trim(TextBox6.Text))
        TextBox6.Tag = NULN(T, 0, "a_id")
        Label13.Text = NULA(T, 0, "a_adi")
        BIRIMLER.Items.Clear()
        If T.Rows.Count = 0 Then Exit Sub
        ' The base unit always comes first with factor 1. Names are padded to 30 characters, so
        ' the factor starts at character 31, for example "KUTU" plus 26 spaces, then "12".
        BIRIMLER.Items.Add(Yasla(NULA(T, 0, "a_birim"), 30, "SOL") & "1")
        For Each B As String In {"1", "2"}
            ' An alternative unit is listed only if it has both a name and a non-zero factor.
            If NULA(T, 0, "a_" & B & "birim") <> "" And NULD(T, 0, "a_" & B & "brmcar") <> 0 Then BIRIMLER.Items.Add(Yasla(NULA(T, 0, "a_" & B & "birim"), 30, "SOL") & NULD(T, 0, "a_" & B & "brmcar"))
        Next
        ' The base unit is preselected and the stock's a_afiyat fills the price.
        BIRIMLER.SelectedIndex = 0
        TextBox15.Text = Format(NULD(T, 0, "a_afiyat"), "0.00##")
    End Sub

    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown
        ' After the stock list closes, the lookup runs at once, so the Tag and units are filled
        ' without leaving the box.
        If e.KeyCode = Keys.F3 Then Button7_Click(sender, e) : TextBox6_LostFocus(sender, e)
    End Sub

    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        If e.KeyChar = ChrW(13) Then TextBox10.Focus() : e.Handled = True
    End Sub

    ''' <summary>Miktar: yalnız sayı; Enter satır ayrıntısını (birim, fiyat, tutar) açar, yeni satır olarak eklenecek.</summary>
    Private Sub TextBox10_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox10.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            ' Without a stock id the detail panel does not open.
            If Val(TextBox6.Tag & "") = 0 Then SORU("Uyarı", "Stok seçilmemiş.", "T") : TextBox6.Focus() : Exit Sub
            Satir_Hesapla()
            ' RB_Yeni makes SimpleButton6 insert a new line. The other panels stay disabled until
            ' SimpleButton5 or SimpleButton6 closes GroupBox5.
            RB_Yeni.Checked = True
            Panel5.Enabled = False : Panel3.Enabled = False : Panel6.Enabled = False
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            TextBox15.Focus()
            Exit Sub
        End If
        ' filtre_s decides which keys are accepted, and rejected keys are dropped.
        If filtre_s(TextBox10, e.KeyChar) = False Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Also runs when the price changes, so the amount follows the price.
    ''' </summary>
    Private Sub TextBox10_LostFocus(sender As Object, e As EventArgs) Handles TextBox10.LostFocus, TextBox10.TextChanged, TextBox15.TextChanged
        Satir_Hesapla()
    End Sub

    ''' <summary>Ana birim miktarı = işlem miktarı × birim çarpanı; tutar = işlem miktarı × birim fiyatı.</summary>
    Private Sub Satir_Hesapla()
        ' The factor comes from the selected unit, and 0 becomes 1. For example, 5 at factor 12
        ' and price 120 gives 60 base units and an amount of 600.00.
        Dim IK As Double = Val(Trim(Mid(BIRIMLER.Text, 31, 10)))
        If IK = 0 Then IK = 1
        ' T_Kalem_Ekle stores this value as a_mik.
        TextBox18.Text = Val(V_SIL(TextBox10.Text)) * IK
        TextBox16.Text = Format(Val(V_SIL(TextBox10.Text)) * Val(V_SIL(TextBox15.Text)), "0.00")
    End Sub

    ''' <summary>Tarih kutuları: tarih tuşları ve çıkışta tarih denetimi.</summary>
    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        KeyDown_DATE(TextBox5, e)
    End Sub

    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        KeyPress_DATE(TextBox5, e)
        ' Enter leaves the date box for the document number.
        If e.KeyChar = ChrW(13) Then TextBox7.Focus() : e.Handled = True
    End Sub

    Private Sub Tarih_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus, TextBox2.LostFocus, TextBox5.LostFocus
        Dim T As TextBox = DirectCast(sender, TextBox)
        ' The box is replaced with whatever tarih_mi returns.
        T.Text = tarih_mi(T)
    End Sub

    ''' <summary>Pencere kapanırken açık pencereler listesinden çıkar (Button6 gibi).</summary>
    Private Sub STOK_ISLEM_G_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A Tag of "1" on Button6 skips the removal here.
        If Button6.Tag <> "1" Then genel.U_YONET.CIKART("Stok Giriş İşlemleri")
    End Sub

    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        ' F3 fills in the next number.
        If e.KeyCode = Keys.F3 Then Button10_Click(sender, e)
    End Sub

    ''' <summary>Başlık kutularında Enter sıradaki kutuya geçer (tür, tarih, fiş no, belge no, açıklama, depo, stok).</summary>
    Private Sub Baslik_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox1.KeyPress, ComboBox2.KeyPress, TextBox7.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress, TextBox12.KeyPress
        ' Keys other than Enter are left for the box's normal handling.
        If e.KeyChar <> ChrW(13) Then Exit Sub
        e.Handled = True
        If sender Is ComboBox1 Then
            TextBox1.Focus()
        ElseIf sender Is ComboBox2 Then
            TextBox5.Focus()
        ElseIf sender Is TextBox7 Then
            TextBox8.Focus()
        ElseIf sender Is TextBox8 Then
            TextBox9.Focus()
        ElseIf sender Is TextBox9 Then
            TextBox12.Focus()
        Else
            TextBox6.Focus()
        End If
    End Sub

    ''' <summary>İşlem no süzgecinde (ve liste grubunun kutusunda) Enter listeler.</summary>
    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress, TextBox11.KeyPress
        If e.KeyChar = ChrW(13) Then e.Handled = True : Button2_Click(sender, e)
    End Sub

    ''' <summary>Sil: listede seçili fiş silinir; satırlarının miktarı stoktan ve depodan geri alınır (seri / lot girilmiş fiş silinmez).</summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If DGV1.CurrentCell Is Nothing Then SORU("Uyarı", "Silinmek istenilen kayıt seçilmemiş", "T") : Exit Sub
        If Kayit_Silebilirmi(Me) = False Then Exit Sub
        ' Type and id come from the selected list row, not from the form's header fields.
        Dim TUR As Long = DGV1.X_NULN(DGV1.CurrentCell.RowIndex, "a_tur"), ID As Long = DGV1.X_NULN(DGV1.CurrentCell.RowIndex, "a_id")
        Dim ee As String = ""
        ' MuhasebeKontrol returns True when accounting blocks the deletion and fills ee with the
        ' message.
        If genel.MuhasebeKontrol("stkhmas", TUR, ID, ee, Sozlukde_Bul("Evrak Silinemez", L_LISAN)) Then MKUTU(ee, "T", "Uyarı") : Exit Sub
        Dim PRM As Object() = {"@GC", GC, "@TUR", TUR, "@ID", ID}
        ' Lot entries on any line block the whole document.
        If NULD(SqlServer.Veritabani.Tablo(B_SQL, "SELECT SUM(a_giren) AS M FROM " & KUL.tfrm & "stokparti WHERE a_tur = @TUR AND a_id = @ID", PRM), 0, "M") <> 0 Then
            MKUTU("Seri Lot Girilmiş Stok Silinemez", "T", "Uyarı") : Exit Sub
        End If
        If MKUTU("Seçilen fiş silinecektir.", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        ' Each line is reversed against its own warehouse before anything is deleted.
        Dim D As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_stok_id, a_ambar_id, a_mik FROM " & KUL.tper & "stkhdet WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID", PRM)
        For S As Integer = 0 To D.Rows.Count - 1
            BG.stok_miktar(NULN(D, S, "a_stok_id"), NULD(D, S, "a_mik"), GC & "-")
            BG.depo_stok_miktar(NULN(D, S, "a_ambar_id"), NULN(D, S, "a_stok_id"), NULD(D, S, "a_mik"), GC & "-")
        Next
        ' Lines are deleted before the header.
        For Each TB As String In {"stkhdet", "stkhmas"}
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & TB & " WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID", PRM)
        Next
        ' Running the search again refreshes the list with the current filters.
        Button2_Click(sender, e)
    End Sub

    ''' <summary>Ek notlar: kayıtlı fişin notları (EK_NOTLAR, işlem no ve kayıt no ile), irsaliyelerdeki gibi.</summary>
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        ' Notes need a saved document with an id.
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belgeye Eknot girilemez. Önce belgeyi kaydedin.", "T") : Exit Sub
        Dim EKN As New EK_NOTLAR()
        ' The number, id and type are passed in before not_oku loads the notes.
        EKN.TextBox7.Text = TextBox7.Text
        EKN.TextBox7.Tag = K_ID.Text
        EKN.FTUR.Text = ComboBox2.Text
        EKN.FTUR.Tag = ComboBox2.SelectedValue & ""
        EKN.not_oku()
        EKN.ShowDialog()
        TextBox7.Focus()
    End Sub

    ''' <summary>Satır açıklamasında Enter satırı ekleme / güncelleme düğmesine geçer.</summary>
    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        ' Enter only moves focus to the add/update button. It does not press it.
        If e.KeyChar = ChrW(13) Then e.Handled = True : SimpleButton6.Focus()
    End Sub

    ''' <summary>Stok kodunun etiketine tıklanınca, kutunun yanındaki düğme gibi stok listesi açılır.</summary>
    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
        Button7_Click(sender, e)
    End Sub

End Class
