' Bulk editing of customer (cari) records from the list in XGrid1, in two ways. Each SimpleButton
' handler passes Toplu_Guncelle an SQL SET fragment, the control to focus afterwards and
' name/value parameter pairs. Toplu_Guncelle then runs one UPDATE per selected grid row, keyed on
' a_id, and reloads the list through Button1_Click. In the other way, editing a cell of an
' editable column marks its row with "*" in the S column. Button7 then writes every editable
' column of the marked rows back and clears each mark it saved. The accounting-account and
' reference-customer boxes keep the resolved record id in their Tag, and the bulk handlers read
' that Tag.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class CARI_BILGI
    Inherits System.Windows.Forms.Form

    ' XGrid1'de düzeltilebilen (salt okunur olmayan) sütunlar; Button7 bunları kaydeder.
    Private Shared ReadOnly Duzeltilenler() As String = {"a_adi", "a_ftel", "a_fgsm", "a_vn", "a_vd", "a_aadi", "a_ilgili", "a_unvan1", "a_unvan2", "a_fadres1", "a_fadres2",
        "a_fadres3", "a_fsehir", "a_femail", "a_fweb", "a_risklim", "a_iskmeb", "a_iskoran", "a_vguna", "a_vguns", "a_crisklim", "a_srisklim", "a_puancarp"}
    ''' <summary>
    ''' Button7 reads the columns listed here as numbers (NULD) and every other column as text
    ''' (NULA). A name here has an effect only if it is also in Duzeltilenler, because only those
    ''' columns are written.
    ''' </summary>
    Private Shared ReadOnly Sayisal() As String = {"a_risklim", "a_iskmeb", "a_iskoran", "a_vguna", "a_vguns", "a_crisklim", "a_srisklim", "a_puancarp"}

    ''' <summary>
    ''' Seçili satırların carilerinde tek bir alanı verilen değerle günceller (Button4-6 gibi),
    ''' sonra listeyi yeniler.
    ''' </summary>
    Private Sub Toplu_Guncelle(ByVal Atama As String, ByVal Odak As Control, ByVal ParamArray Prm() As Object)
        ' Answering No only returns focus to the input control, and nothing is written.
        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then Odak.Focus() : Exit Sub
        Dim ADET As Long = 0
        FARE(Me, 1)
        For K As Integer = 0 To XGrid1.Rows.Count - 1
            If XGrid1.Rows(K).Selected = True Then
                ' Each row gets a fresh copy of the caller's pairs, so the @ID pair added below
                ' never piles up across rows. Prm must alternate name and value, and every
                ' parameter named in Atama must appear in it.
                Dim P As New List(Of Object)(Prm)
                P.Add("@ID") : P.Add(NULN(XGrid1, K, "a_id"))
                ' ADET counts only the rows whose UPDATE reported an affected row. For example, if
                ' 3 rows are selected and one of those customers was deleted in the meantime, the
                ' message says 2.
                If SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "cari SET " & Atama & " WHERE a_id = @ID", P.ToArray) > 0 Then ADET += 1
            End If
        Next
        FARE(Me, 0)
        SORU("Uyarı", Sozlukde_Bul("Toplu Güncelleme tamamlandı ", L_LISAN) & CStr(ADET) & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
        Odak.Focus()
        ' The list is reloaded after the message, so the grid shows the values just written.
        Button1_Click(Odak, EventArgs.Empty)
    End Sub

    ''' <summary>Durum (aktif/pasif).</summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        ' The combo's text itself is stored in a_akpas, not its index.
        Toplu_Guncelle("a_akpas = @AKPAS", ComboBox10, "@AKPAS", ComboBox10.Text)
    End Sub

    ''' <summary>Risk limiti.</summary>
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        ' The numeric box's D_Deger becomes the risk limit of every selected customer.
        Toplu_Guncelle("a_risklim = @RISK", Tsayi1, "@RISK", Tsayi1.D_Deger)
    End Sub

    ''' <summary>Risk aşımında yapılacak (Mümkün / Uyar / Durdur).</summary>
    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        ' The index is stored, not the text, so the order of ComboBox11's items decides the stored
        ' value.
        Toplu_Guncelle("a_risk = @RISK", ComboBox11, "@RISK", ComboBox11.SelectedIndex)
    End Sub

    ''' <summary>Referans cari.</summary>
    Private Sub SimpleButton6_Click(sender As Object, e As EventArgs) Handles SimpleButton6.Click
        ' Tag holds the id that TextBox86_LostFocus or the lookup resolved. Val turns an empty or
        ' non-numeric Tag into 0.
        Toplu_Guncelle("a_ref_cari_id = @REF", TextBox86, "@REF", CLng(Val(TextBox86.Tag)))
    End Sub

    ''' <summary>Muhasebe alıcılar ve satıcılar hesapları.</summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        ' Both accounts are written together. A box whose code was not found has Tag "0" from
        ' MUH_TEXT_LostFocus, so that account is written as 0.
        Toplu_Guncelle("a_hpid = @HPID, a_hpidsat = @HPIDSAT", MUH_TEXT, "@HPID", CLng(Val(MUH_TEXT.Tag)), "@HPIDSAT", CLng(Val(TextBox57.Tag)))
    End Sub

    ''' <summary>Satış ve alış fiyat öndeğerleri.</summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' The check boxes decide the on/off values. Both combo indexes are still written even when
        ' their combo is disabled because its check box is clear.
        Toplu_Guncelle("a_sonk = @SONK, a_son = @SON, a_aonk = @AONK, a_aon = @AON", ComboBox8,
            "@SONK", DOGRU_YANLIS(CheckBox12.Checked), "@SON", ComboBox8.SelectedIndex, "@AONK", DOGRU_YANLIS(CheckBox13.Checked), "@AON", ComboBox9.SelectedIndex)
    End Sub

    ''' <summary>
    ''' The sales default combo can only be changed while its check box is ticked; CheckBox13 does
    ''' the same for the purchase combo.
    ''' </summary>
    Private Sub CheckBox12_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox12.CheckedChanged
        ComboBox8.Enabled = CheckBox12.Checked
    End Sub

    Private Sub CheckBox13_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox13.CheckedChanged
        ComboBox9.Enabled = CheckBox13.Checked
    End Sub

    ''' <summary>
    ''' Opens the account-plan lookup (HPLAN_Y). If the user picks a code, it goes into the given
    ''' box and is resolved at once. Cancelling leaves the box as it was.
    ''' </summary>
    Private Sub Hesap_Sec(ByVal Kutu As TextBox)
        Dim YAR As New A_YARDIM
        YAR.YUKLE("HPLAN_Y")
        YAR.ShowDialog()
        If YAR.KOD <> "" Then
            Kutu.Text = YAR.KOD
            ' The handler is called directly because the code was set from code and the box may
            ' never lose focus afterwards; without this call, Tag and the label would keep their
            ' old values.
            MUH_TEXT_LostFocus(Kutu, EventArgs.Empty)
        End If
        YAR.Dispose()
        Kutu.Focus()
    End Sub

    Private Sub MUH_BUT_Click(sender As Object, e As EventArgs) Handles MUH_BUT.Click
        Hesap_Sec(MUH_TEXT)
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Hesap_Sec(TextBox57)
    End Sub

    ''' <summary>
    ''' F3 in either account box opens the lookup for that same box.
    ''' </summary>
    Private Sub MUH_TEXT_KeyDown(sender As Object, e As KeyEventArgs) Handles MUH_TEXT.KeyDown, TextBox57.KeyDown
        If e.KeyCode = Keys.F3 Then Hesap_Sec(CType(sender, TextBox))
    End Sub

    Private Sub MUH_TEXT_KeyUp(sender As Object, e As KeyEventArgs) Handles MUH_TEXT.KeyUp, TextBox57.KeyUp
        DOT_Key_Up(CType(sender, Control))
    End Sub

    ''' <summary>
    ''' Only MUH_TEXT handles Enter: it moves on to the second account box and suppresses the key.
    ''' </summary>
    Private Sub MUH_TEXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MUH_TEXT.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            TextBox57.Focus()
        End If
    End Sub

    ''' <summary>Muhasebe hesap kodunun id'si Tag'e, adı yanındaki etikete gelir.</summary>
    Private Sub MUH_TEXT_LostFocus(sender As Object, e As EventArgs) Handles MUH_TEXT.LostFocus, TextBox57.LostFocus
        Dim T As TextBox = CType(sender, TextBox)
        ' The sender decides the label: MUH_TEXT pairs with MUH_L2, and TextBox57 pairs with
        ' Label67.
        Dim L As Label = If(T Is MUH_TEXT, MUH_L2, Label67)
        Dim s As New sinifmuh
        ' The text is normalised before the search: commas become dots and apostrophes become an
        ' acute accent. For example, "120,01" is searched as "120.01".
        T.Text = T.Text.Replace(",", ".").Replace("'", "´")
        If s.F_HP_BUL(T.Text) = True Then
            T.Tag = s.BILGI.a_01_id : L.Text = s.BILGI.a_03_adi
        Else
            ' When no account is found, Tag becomes "0" and the label is cleared, so a later bulk
            ' update writes id 0 for this account.
            T.Tag = "0" : L.Text = ""
        End If
    End Sub

    ''' <summary>Referans cari kodu: id'si Tag'e, adı Label128'e gelir.</summary>
    Private Sub TextBox86_LostFocus(sender As Object, e As EventArgs) Handles TextBox86.LostFocus
        ' The search uses the trimmed code. Row 0 of the result is read below whether or not a
        ' customer matched.
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Trim(TextBox86.Text))
        TextBox86.Tag = NULN(DT, 0, "a_id")
        Label128.Text = NULA(DT, 0, "a_adi")
    End Sub

    Private Sub SimpleButton10_Click(sender As Object, e As EventArgs) Handles SimpleButton10.Click
        Dim YAR As New A_YARDIM
        YAR.YUKLE("CARI_Y")
        YAR.ShowDialog()
        ' The lookup returns a code, which is resolved through the same LostFocus path as a typed
        ' code.
        If YAR.KOD <> "" Then TextBox86.Text = YAR.KOD : TextBox86_LostFocus(sender, e)
        YAR.Dispose()
        TextBox86.Focus()
    End Sub

    Private Sub TextBox86_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox86.KeyDown
        If e.KeyCode = Keys.F3 Then SimpleButton10_Click(sender, e)
    End Sub

    ''' <summary>Düzeltilen hücrenin satırı "S" sütununda işaretlenir; Button7 yalnız bunları yazar.</summary>
    Private Sub XGrid1_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanged
        ' Edits to columns not listed in Duzeltilenler do not mark the row. This check also stops
        ' the SetRowCellValue on S below from re-entering this handler, because S is not in the
        ' list.
        If Array.IndexOf(Duzeltilenler, e.Column.FieldName) < 0 Then Exit Sub
        ' The last edited value is kept as text, and a null value becomes "".
        DEGISEN_DEGER = CStr(If(e.Value, ""))
        XGrid1.GridView1.SetRowCellValue(e.RowHandle, "S", "*")
    End Sub

    Private Sub XGrid1_XGrid_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles XGrid1.XGrid_RowCellStyle
        ' Marked rows are painted light yellow, so pending edits stay visible until Button7 saves
        ' them and clears the mark.
        If NULA(XGrid1, e.RowHandle, "S") = "*" Then e.Appearance.BackColor = Color.LightYellow
    End Sub

    ''' <summary>Izgarada düzeltilen (S = "*") satırların düzeltilebilir alanlarını kaydeder.</summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim ADET As Long = 0
        Dim Atama As New List(Of String)
        ' The SET list is built once, as "X = @X" for each column X, so parameter names match
        ' column names: "a_adi = @a_adi, a_ftel = @a_ftel, ...".
        For Each A As String In Duzeltilenler : Atama.Add(A & " = @" & A) : Next
        FARE(Me, 1)
        For K As Integer = 0 To XGrid1.Rows.Count - 1
            ' Unmarked rows are skipped, so only rows edited since the last save are written.
            If NULA(XGrid1, K, "S") <> "*" Then Continue For
            Dim P As New List(Of Object)
            For Each A As String In Duzeltilenler
                P.Add("@" & A)
                ' Every editable column of the row is sent, not only the changed cell. Numeric
                ' columns are read with NULD and all others with NULA.
                If Array.IndexOf(Sayisal, A) >= 0 Then P.Add(NULD(XGrid1, K, A)) Else P.Add(NULA(XGrid1, K, A))
            Next
            ' These pairs add the modifying user code, today's date converted by TTAR.TR2UK, the
            ' current time and the row's a_id.
            P.AddRange(New Object() {"@KUL", Val(KUL.KOD), "@BUGUN", TTAR.TR2UK(Now.ToShortDateString), "@SAAT", Now.ToShortTimeString, "@ID", NULN(XGrid1, K, "a_id")})
            If SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "cari SET " & String.Join(", ", Atama) & ", a_muser = @KUL, a_mdate = @BUGUN, a_mtime = @SAAT WHERE a_id = @ID", P.ToArray) > 0 Then
                ADET += 1
                ' The mark is cleared only when the UPDATE hit a record. A row that was not
                ' written stays yellow and is tried again on the next save.
                XGrid1.GridView1.SetRowCellValue(K, "S", "")
            End If
        Next
        FARE(Me, 0)
        ' Unlike Toplu_Guncelle, this does not reload the list, because the grid already holds the
        ' saved values.
        SORU("Bilgi", CStr(ADET) & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
    End Sub

    ''' <summary>Çift tıklanan satırın cari kartını açar.</summary>
    Private Sub XGrid1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles XGrid1.XGrid_DoubleClick
        If XGrid1.X_Secili_Satir < 0 Then Exit Sub
        Dim KOD As String = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_kod")
        If KOD = "" Then Exit Sub
        ' The customer card is driven as its own buttons would drive it: load, new-record mode,
        ' put in the code, search. Tag is set to "YAPMA" before the card is shown modally.
        Dim FRM As New CARI
        FRM.CARI_Load(sender, e)
        FRM.S_Ekle_Click(sender, e)
        FRM.TextBox1.Text = KOD
        FRM.B_BUL_Click(sender, e)
        FRM.Tag = "YAPMA"
        FRM.ShowDialog()
    End Sub

    ''' <summary>Referans carisi seçiminde yalnız ilk seçici (referans cari) kullanılır.</summary>
    Private Sub CB_Cari_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Cari.SelectedIndexChanged
        HL_Cari2.Enabled = (CB_Cari.SelectedIndex = 0)
    End Sub

    ''' <summary>İşlem gören cariler süzgecinin belge türü, depo ve tarih seçimleri yalnız işaretliyken açıktır.</summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Panel4.Enabled = CheckBox1.Checked
    End Sub

    ''' <summary>"Tablo": the list's column layout is kept for the next opening (Load reads it with X_Tasarim_Yukle).</summary>
    Private Sub Button38_Click(sender As Object, e As EventArgs) Handles Button38.Click
        XGrid1.X_Tasarim_Kaydet()
        SORU("Bilgi", "Tablo Kolon Ayarları Kaydedildi", "T")
        XGrid1.Focus()
    End Sub

End Class
