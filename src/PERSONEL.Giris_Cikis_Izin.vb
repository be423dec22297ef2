' Handles the entry/exit and leave parts of the personnel card, always for the card whose id is in
' K_ID. Entry/exit rows in personelgiriscikis are listed for a date range, added by hand with
' a_ellegiris 1, deleted, and loaded back into the edit boxes on click; each add or delete re-runs
' the list query. Leave rows in personelizinleri are added with the next free a_id, and IzinDoldur
' refills their list. Tarih_Al turns a dd.MM.yyyy box into a Date and gates every date-based
' action, and Enter moves focus along the boxes toward the action buttons.
Imports eyaz.eyazdll4

Partial Public Class PERSONEL
    Inherits System.Windows.Forms.Form

    ''' <summary>Designer container for non-visual components (the tool tips).</summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The designer must build the controls before any handler in either part of the class touches
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Giriş / çıkış saatleri (personelgiriscikis; elle girilen satır a_ellegiris 1, PDKS aktarımı 0)"
    ''' <summary>Seçili personelin TbTarih6 - TbTarih7 arasındaki giriş / çıkış kayıtları DGV2'ye.</summary>
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        ' K_ID is emptied by BOSALT and filled only when a card is loaded; Val gives 0 for an
        ' empty box, so nothing is listed for an unsaved card.
        If Val(K_ID.Text) = 0 Then
            MKUTU("Öncelikle personel seçilmelidir.", "T", "Uyarı")
            Exit Sub
        End If
        Dim Bas As Date, Bit As Date
        ' Both boxes must parse. BETWEEN includes both end days, so giving the same day in each
        ' lists that single day.
        If Not Tarih_Al(TbTarih6, Bas) Or Not Tarih_Al(TbTarih7, Bit) Then
            MKUTU("Tarih Boş Olamaz.", "T", "Uyarı")
            Exit Sub
        End If
        Dim SQ As String = "SELECT a_id, a_tarih, a_girsaat, a_ciksaat, a_ellegiris FROM " & KUL.tfrm & "personelgiriscikis"
        ' Sorted by day, then by entry hour, so several rows on one day appear in time order.
        SQ &= " WHERE a_userid = @PER AND a_tarih BETWEEN @BAS AND @BIT ORDER BY a_tarih, a_girsaat"
        DGV2.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, SQ, "@PER", CLng(Val(K_ID.Text)), "@BAS", Bas, "@BIT", Bit)
    End Sub

    ''' <summary>TbGirTar günü için TbSaat1 giriş, TbSaat2 çıkış saatiyle elle kayıt; sonra liste yenilenir.</summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        If Val(K_ID.Text) = 0 Then
            MKUTU("Öncelikle personel seçilmelidir.", "T", "Uyarı")
            Exit Sub
        End If
        Dim Gun As Date, Gir As TimeSpan, Cik As TimeSpan
        If Not Tarih_Al(TbGirTar, Gun) Then
            MKUTU("Tarih Boş Olamaz.", "T", "Uyarı")
            Exit Sub
        End If
        ' Times are typed as text, for example 08:30, which parses to 8 hours 30 minutes; empty or
        ' unparseable text in either box stops the insert.
        If Not TimeSpan.TryParse(TbSaat1.TextBox1.Text, Gir) Or Not TimeSpan.TryParse(TbSaat2.TextBox1.Text, Cik) Then
            MKUTU("Saat Boş Olamaz.", "T", "Uyarı")
            Exit Sub
        End If
        ' Saatler PDKS aktarımındaki gibi yalnız saat olarak (1900-01-01 günüyle) yazılır.
        Dim SQ As String = "INSERT INTO " & KUL.tfrm & "personelgiriscikis (a_pdksid, a_userid, a_tarih, a_girsaat, a_ciksaat, a_ellegiris)"
        ' The SELECT copies the PDKS number and a_id from the personnel row. If @PER matches no
        ' personnel row, the SELECT yields nothing and no entry/exit row is inserted. An entry of
        ' 08:30 is stored as 1900-01-01 08:30.
        SQ &= " SELECT CONVERT(int, P.a_pdks), P.a_id, @TARIH, @GIR, @CIK, N'1' FROM " & KUL.tfrm & "personel P WHERE P.a_id = @PER"
        Global.SqlServer.Veritabani.Calistir(B_SQL, SQ, "@TARIH", Gun, "@GIR", New Date(1900, 1, 1).Add(Gir), "@CIK", New Date(1900, 1, 1).Add(Cik), "@PER", CLng(Val(K_ID.Text)))
        ' An empty list range is set to the entered day so the refresh below shows the new row. A
        ' range that is already filled is kept, even if it excludes that day.
        If TbTarih6.TarihTr = "" Then TbTarih6.Deger_Ata(Gun)
        If TbTarih7.TarihTr = "" Then TbTarih7.Deger_Ata(Gun)
        SimpleButton4_Click(sender, e)
    End Sub

    ''' <summary>DGV2'de seçili giriş / çıkış kaydını siler.</summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        ' The row to delete comes from the grid's focused row, so an empty grid has nothing to
        ' remove.
        If DGV2.RowCount = 0 Then Exit Sub
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") = XL_Hayir Then Exit Sub
        ' The delete keys on a_id alone, so only the focused entry/exit record is removed,
        ' whatever its person or day.
        Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "personelgiriscikis WHERE a_id = @ID", "@ID", CLng(DGV2.X_NULN(DGV2.GridView1.FocusedRowHandle, "a_id")))
        SimpleButton4_Click(sender, e)
    End Sub

    ''' <summary>Tıklanan kaydın günü ve saatleri giriş kutularına gelir.</summary>
    Private Sub DGV2_XGrid_Click(sender As Object, e As EventArgs) Handles DGV2.XGrid_Click
        If DGV2.RowCount = 0 Then Exit Sub
        ' Negative handles belong to DevExpress special rows, such as group rows, which carry no
        ' record.
        Dim S As Integer = DGV2.GridView1.FocusedRowHandle
        If S < 0 Then Exit Sub
        TbGirTar.Deger_Ata(DGV2.X_NULA(S, "a_tarih"))
        TbSaat1.Deger_Ata(DGV2.X_NULA(S, "a_girsaat"))
        TbSaat2.Deger_Ata(DGV2.X_NULA(S, "a_ciksaat"))
    End Sub

    ''' <summary>Elle girilen kayıtlar mavi, PDKS'den aktarılanlar olduğu gibi.</summary>
    Private Sub DGV2_XGrid_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles DGV2.XGrid_RowCellStyle
        ' The manual insert writes a_ellegiris as N'1', and Trim guards against padded text; any
        ' other value keeps the default colour.
        If Trim(DGV2.X_NULA(e.RowHandle, "a_ellegiris")) = "1" Then e.Appearance.ForeColor = Color.Blue
    End Sub

    ''' <summary>
    ''' Enter is swallowed and moves focus from TbGirTar to TbSaat1, then TbSaat2, then
    ''' SimpleButton2, so a manual row can be typed without the mouse.
    ''' </summary>
    Private Sub TbGirTar_xEYAZ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbGirTar.xEYAZ_KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            TbSaat1.Focus()
        End If
    End Sub

    Private Sub TbSaat1_xEYAZ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbSaat1.xEYAZ_KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            TbSaat2.Focus()
        End If
    End Sub

    Private Sub TbSaat2_xEYAZ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbSaat2.xEYAZ_KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            SimpleButton2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The list range works the same way: Enter in TbTarih6 goes to TbTarih7, and Enter there runs
    ''' the list query directly.
    ''' </summary>
    Private Sub TbTarih6_xEYAZ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbTarih6.xEYAZ_KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            TbTarih7.Focus()
        End If
    End Sub

    Private Sub TbTarih7_xEYAZ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbTarih7.xEYAZ_KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            ' The KeyPressEventArgs is passed through as EventArgs; the list handler uses neither
            ' argument.
            SimpleButton4_Click(sender, e)
        End If
    End Sub
#End Region

#Region "İzinler (personelizinleri)"
    ''' <summary>Kutudaki gün (dd.MM.yyyy); boşsa False.</summary>
    Private Function Tarih_Al(ByVal Kutu As eyaz.TbTarih, ByRef Gun As Date) As Boolean
        ' Needs exactly two-digit day and month with four-digit year; an empty or partial box
        ' returns False, so every caller checks the result before using Gun.
        Return Date.TryParseExact(Kutu.TarihTr, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Gun)
    End Function

    ''' <summary>TB_BasTarih - TB_BitTarih arasındaki izinler.</summary>
    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        IzinDoldur()
    End Sub

    ''' <summary>TB_BasTarih - TB_BitTarih arası izin, TM_ACK açıklamasıyla eklenir; liste yenilenir.</summary>
    Private Sub SimpleButton7_Click(sender As Object, e As EventArgs) Handles SimpleButton7.Click
        ' The person is checked before the dates, so an unsaved card gets the personnel warning
        ' even when the dates are also empty.
        Dim Bas As Date, Bit As Date
        If Val(K_ID.Text) = 0 Then
            MKUTU("Öncelikle personel seçilmelidir.", "T", "Uyarı")
            Exit Sub
        End If
        If Not Tarih_Al(TB_BasTarih, Bas) Or Not Tarih_Al(TB_BitTarih, Bit) Then
            MKUTU("Tarih Boş Olamaz.", "T", "Uyarı")
            Exit Sub
        End If
        ' Equal start and end days are allowed and give a one-day leave; only a reversed range is
        ' refused.
        If Bas > Bit Then
            MKUTU("Bit.Tarih Bas.Tarihten küçük olamaz", "T", "Uyarı")
            Exit Sub
        End If
        Dim SQ As String = "INSERT INTO " & KUL.tfrm & "personelizinleri (a_id, a_perid, a_bastar, a_bittar, a_ack)"
        ' a_id is one above the highest a_id across all staff, or 1 on an empty table. An
        ' aggregate SELECT without GROUP BY always returns one row, so exactly one leave row is
        ' inserted.
        SQ &= " SELECT ISNULL(MAX(a_id), 0) + 1, @PER, @BAS, @BIT, @ACK FROM " & KUL.tfrm & "personelizinleri"
        Global.SqlServer.Veritabani.Calistir(B_SQL, SQ, "@PER", CLng(Val(K_ID.Text)), "@BAS", Bas, "@BIT", Bit, "@ACK", TM_ACK.Text)
        ' Refills the leave list so the new row appears without pressing the list button.
        IzinDoldur()
    End Sub
#End Region

End Class
