' Lists bank loans in a date range, shows the payments recorded against the selected loan, and
' records, edits or deletes those payments together with the cash and bank movements they create.
' GOSTER fills the loan grid and GOSTER_DET fills the payment grid, working out the remaining
' balance from the loan total kept in Label27. Button3 (new) and Button4 (edit) fill the second
' panel, and Button7 saves in one of three modes: open (type 86), cash box (type 26) or bank (type
' 91). Each mode writes nakitgc movements and a bnk_kredidet row. An edit is saved as a new
' payment, after which KrediOdemeSil removes the old one with its linked movements and recomputes
' the affected balances. Hidden values such as K_ID.Tag, K_IDD, BNK_TUR and Label4.Tag carry the
' selected loan and payment between these handlers.
Imports eyaz.eyazdll4
Imports eyaz
Public Class Krediode

    Public Sub EYAZ_LostFocus(Ad As String, sender As Object, e As EventArgs)

    End Sub
    Public Tablo As New DataTable

    ''' <summary>
    ''' Defines the loan grid columns. The field names match the aliases selected in GOSTER, so
    ''' renaming a field in either place breaks the binding. The money column uses the same
    ''' "##,###.#0" pattern as the form's labels.
    ''' </summary>
    Public Sub dg1_init()
        Dim FONT1 As New Font("Arial", 10, FontStyle.Bold)
        DGV1.X_Kolon_Ekle("T", 0, "ID", "a_id", 120, 50, "", "", 0, True, False, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT1)
        DGV1.X_Kolon_Ekle("T", 1, "Banka Kodu", "a_kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT1)
        DGV1.X_Kolon_Ekle("T", 2, "Banka Adı", "a_adi", 120, 120, "", "", 4, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT1)
        DGV1.X_Kolon_Ekle("T", 3, "Kredi Tarihi", "a_tarih", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT1)
        DGV1.X_Kolon_Ekle("T", 4, "İşlem No", "a_islno", 120, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT1)
        DGV1.X_Kolon_Ekle("T", 5, "Belge No", "a_belno", 120, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT1)
        DGV1.X_Kolon_Ekle("T", 6, "Açıklama", "a_aciklama", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT1)
        DGV1.X_Kolon_Ekle("T", 7, "Kredi Tutarı", "a_kreditutari", 120, 100, "", "##,###.#0", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT1)
        DGV1.X_Tasarim_Yukle()
    End Sub
    ''' <summary>
    ''' Defines the payment grid columns for the fields selected in GOSTER_DET. a_sira is the key
    ''' that Button4 and Button5 read back from the selected row to identify a payment.
    ''' </summary>
    Public Sub dg2_init()
        Dim FONT1 As New Font("Arial", 10, FontStyle.Bold)
        DGV2.X_Kolon_Ekle("T", 0, "Sıra", "a_sira", 120, 50, "", "", 0, True, False, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT1)
        DGV2.X_Kolon_Ekle("T", 1, "Vade Tarihi", "a_vtarih", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT1)
        DGV2.X_Kolon_Ekle("T", 2, "Tutar", "a_tutar", 120, 120, "", "###,###.00", 4, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT1)
        DGV2.X_Kolon_Ekle("T", 3, "Açıklama", "a_aciklama", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT1)
        DGV2.X_Tasarim_Yukle()
    End Sub


    ''' <summary>
    ''' Rebuilds the loan list from bnk_kredimas joined to banka. Rows are filtered by the date
    ''' range in Ttextbox3/Ttextbox4 and, when a bank is picked, by that bank. They are ordered by
    ''' bank code, then by date.
    ''' </summary>
    Public Sub GOSTER()
        Dim SQLMETIN1 As String = ""
        Dim TBL As New DataTable

        SQLMETIN1 = ""
        SQLMETIN1 = "SELECT " & KUL.tfrm & "bnk_kredimas.a_id, " & KUL.tfrm & "banka.a_kod, " & KUL.tfrm & "banka.a_adi, " & KUL.tfrm & "bnk_kredimas.a_tarih, " & KUL.tfrm & "bnk_kredimas.a_islno, "
        SQLMETIN1 = SQLMETIN1 & " " & KUL.tfrm & "bnk_kredimas.a_belno, " & KUL.tfrm & "bnk_kredimas.a_aciklama, " & KUL.tfrm & "bnk_kredimas.a_kreditutari"
        SQLMETIN1 = SQLMETIN1 & " FROM " & KUL.tfrm & "bnk_kredimas INNER JOIN"
        SQLMETIN1 = SQLMETIN1 & " " & KUL.tfrm & "banka ON " & KUL.tfrm & "bnk_kredimas.a_bid = " & KUL.tfrm & "banka.a_id"
        ' Dates are compared as text in the form TarihUk returns, and BETWEEN includes both ends
        ' of the range.
        SQLMETIN1 = SQLMETIN1 & " WHERE " & KUL.tfrm & "bnk_kredimas.a_tarih Between N'" & Ttextbox3.TarihUk & "' and N'" & Ttextbox4.TarihUk & "' "
        ' A Tag that Val reads as 0 means no bank filter, so loans of all banks are listed.
        If Val(HL_LISTE2.T_Kod.Tag) <> 0 Then SQLMETIN1 = SQLMETIN1 & " AND " & KUL.tfrm & "bnk_kredimas.a_bid = " & Val(HL_LISTE2.T_Kod.Tag) & " "
        SQLMETIN1 = SQLMETIN1 & " ORDER BY " & KUL.tfrm & "banka.a_kod, " & KUL.tfrm & "bnk_kredimas.a_tarih"

        ' The table is bound as returned, so its column names must match the field names given in
        ' dg1_init.
        TBL = eyaz.eyazdll4.SQL_TABLO(SQLMETIN1, "TABLO", False, False, False)
        DGV1.DataSource = TBL
        ' Loads the payment grid for the first listed loan right away, without waiting for a
        ' row-change event.
        GOSTER_DET(NULN(TBL, 0, "a_id"))
    End Sub

    ''' <summary>
    ''' Loads the 'A' rows of loan Id, ordered by due date, sums them, and shows the paid and
    ''' remaining amounts. The loan total is read back from Label27, so the caller must set Label27
    ''' first. For example, a total of 12,000.00 with payments of 1,000 and 2,000 gives Label20
    ''' 3,000.00 and Label22 9,000.00.
    ''' </summary>
    Public Sub GOSTER_DET(ByVal Id As Long)
        Dim SQMT_STR As String = ""
        Dim TBL_DET As New DataTable
        Dim II As Integer = 0
        Dim GenelToplam1 As Double = 0
        Dim GenelToplam2 As Double = 0
        Dim KalanOdeme As Double = 0

        SQMT_STR = ""
        SQMT_STR = "SELECT a_sira, a_vtarih, a_aciklama, a_tutar"
        SQMT_STR = SQMT_STR & " FROM " & KUL.tfrm & "bnk_kredidet"
        ' Only rows with a_ba 'A' are treated as payments; Button4, Button5 and Button7 use the
        ' same filter.
        SQMT_STR = SQMT_STR & " WHERE (a_id = " & Id & ") AND (a_ba = N'A')"
        SQMT_STR = SQMT_STR & " ORDER BY a_vtarih"
        TBL_DET = eyaz.eyazdll4.SQL_TABLO(SQMT_STR, "Krediode", False, False, False)
        DGV2.DataSource = TBL_DET

        GenelToplam1 = 0
        ' NULD reads each a_tutar as a Double, and the loop adds them in row order.
        For II = 0 To TBL_DET.Rows.Count - 1
            GenelToplam1 = GenelToplam1 + NULD(TBL_DET, II, "a_tutar")
        Next
        ' Label27 holds formatted text, so it goes through V_SIL and Val to become a number again
        ' before the subtraction.
        GenelToplam2 = Val(V_SIL(Label27.Text))
        KalanOdeme = GenelToplam2 - GenelToplam1
        Label20.Text = Format(GenelToplam1, "##,###.#0")
        Label22.Text = Format(KalanOdeme, "##,###.#0")
    End Sub


    ''' <summary>
    ''' Closes the form by disposing it.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Sets the default list range to the current year and stacks both panels on the same area. The
    ''' grids are built before the first GOSTER call. The payment-mode list is filled so that
    ''' positions 0, 1 and 2 stand for open, cash box and bank, which Button4 selects by index.
    ''' </summary>
    Private Sub Krediode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim TBL As New DataTable
        Dim SQLMET As String = ""


        ' Ttextbox3 and Ttextbox4 get 01.01 and 31.12 of the year TTAR.SENE takes from TTAR.TARIH,
        ' so the whole current year is listed at start.
        Ttextbox3.TextBox1.Text = "01.01." & eyaz.eyazdll4.TTAR.SENE(eyaz.eyazdll4.TTAR.TARIH)
        Ttextbox4.TextBox1.Text = "31.12." & eyaz.eyazdll4.TTAR.SENE(eyaz.eyazdll4.TTAR.TARIH)

        ' Both group boxes fill the form, and only one is visible at a time. Toggling Visible
        ' switches between the loan list and the payment entry panel.
        GroupBox1.Location = New Point(8, 8)
        GroupBox1.Size = New Size(764, 456)
        GroupBox1.Dock = DockStyle.Fill
        GroupBox1.Visible = True
        GroupBox2.Location = New Point(8, 8)
        GroupBox2.Size = New Size(764, 456)
        GroupBox2.Dock = DockStyle.Fill
        GroupBox2.Visible = False

        ' The grid columns must exist before GOSTER binds data to the grids.
        dg1_init()
        dg2_init()
        GOSTER()

        ' ENT_GIT targets chain the inputs: the date range leads to the bank filter and then to
        ' Button11. The payment date leads to the description, and the amount leads to Button7;
        ' TextBox2_KeyPress supplies the step from description to amount.
        Ttextbox3.ENT_GIT = Ttextbox4
        Ttextbox4.ENT_GIT = HL_LISTE2
        Ttextbox1.ENT_GIT = TextBox2
        Tsayi1.ENT_GIT = Button7

        ' HL_LISTE2 filters the loan list. O_KASA and O_BANKA pick the paying cash box or bank,
        ' and both pass on to the payment date Ttextbox1.
        HL_LISTE2.T_BASLIK.Text = Sozlukde_Bul("Banka Kodu", L_LISAN)
        HL_LISTE2.T_BASLIK.Tag = "BANKA_Y"
        HL_LISTE2.T_ENT_GIT = Button11

        O_KASA.T_BASLIK.Text = Sozlukde_Bul("Ödeme Kasası", L_LISAN)
        O_KASA.T_BASLIK.Tag = "KASA_Y"
        O_KASA.T_ENT_GIT = Ttextbox1
        O_BANKA.T_BASLIK.Text = Sozlukde_Bul("Ödeme Bankası", L_LISAN)
        O_BANKA.T_BASLIK.Tag = "BANKA_Y"
        O_BANKA.T_ENT_GIT = Ttextbox1

        ' Item texts are translated, and every later mode check compares ComboBox1.Text with the
        ' same Sozlukde_Bul results. The order and wording here must therefore stay in step with
        ' Button4, Button7 and ComboBox1_SelectedIndexChanged.
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(Sozlukde_Bul("Açık", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Kasa", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Banka", L_LISAN))
        ' Selecting index 0 raises SelectedIndexChanged, which leaves both O_KASA and O_BANKA
        ' disabled for open mode.
        ComboBox1.SelectedIndex = 0

        Me.Location = New System.Drawing.Point(0, 0)

        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)

    End Sub
    ''' <summary>
    ''' Returns from the payment panel to the loan list and reloads it, so saved or deleted payments
    ''' appear. Button7 triggers it through PerformClick after a save.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        GroupBox2.Visible = False
        GroupBox1.Visible = True
        GOSTER()
    End Sub


    ''' <summary>
    ''' Prepares a new payment for the selected loan. It re-reads the master row, fills the header
    ''' labels, proposes today's date and one installment as the amount, and clears the hidden edit
    ''' markers so Button7 treats the save as new.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim ID As Long = 0
        Dim SQMT_STR As String = ""
        Dim Tbl As New DataTable
        Dim IX As Integer = 0

        ' X_NULN throws when no row is selected, and that case gets the same warning as an id of
        ' 0.
        Try
            ID = DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            SORU("Uyarı", "Borcu ödeyeceğiniz kredi kayıtdını seçiniz.", "T")
            DGV1.Focus()
            Exit Sub
        End Try

        If ID = 0 Then
            SORU("Uyarı", "Borcu ödeyeceğiniz kredi kayıtdını seçiniz.", "T")
            DGV1.Focus()
        Else
            SQMT_STR = ""
            SQMT_STR = "SELECT a_id, a_bid, a_tarih, a_islno, a_belno, a_aciklama, a_tutar, a_faizorani, a_faiztutari, a_masraf, a_ekmasraf1, a_ekmasraf2, a_ekmasraf3, a_sigorta, a_kreditutari, a_vadeay, a_bnktur, a_bnkid"
            SQMT_STR = SQMT_STR & " FROM " & KUL.tfrm & "bnk_kredimas"
            SQMT_STR = SQMT_STR & " WHERE(a_id = " & ID & ")"

            Tbl = SQL_TABLO(SQMT_STR, "T", False, False, False)
            ' An empty result means the loan no longer exists, though it was in the list when
            ' loaded.
            If Tbl.Rows.Count = 0 Then
                SORU("Uyarı", "Borcu ödeyeceğiniz kredi kayıtdını seçiniz. (Kayıt Güncellenmiş)", "T")
                DGV1.Focus()
            Else
                K_ID.Text = NULA(Tbl, 0, "a_islno")
                ' K_ID.Tag keeps the loan id that Button7 writes into the new bnk_kredidet row and
                ' uses to find the next a_sira.
                K_ID.Tag = NULN(Tbl, 0, "a_id")
                Label14.Text = NULA(Tbl, 0, "a_belno")
                Label18.Text = NULA(Tbl, 0, "a_tarih")
                ' Label4.Tag holds the loan's bank id. Button7 books open and bank-mode movements
                ' against it and refuses it as the paying bank.
                Label4.Tag = NULN(Tbl, 0, "a_bid")
                Label4.Text = VT_BILGI(KUL.tfrm & "banka", "a_id", "a_kod", NULN(Tbl, 0, "a_bid"))
                Label7.Text = VT_BILGI(KUL.tfrm & "banka", "a_id", "a_adi", NULN(Tbl, 0, "a_bid"))
                Label9.Text = NULA(Tbl, 0, "a_aciklama")
                Label11.Text = Format(NULD(Tbl, 0, "a_kreditutari"), "##,###.#0")
                Label12.Text = NULN(Tbl, 0, "a_vadeay")
                ' Installment = loan amount / number of months. For example, 12,000.00 over 12
                ' months gives 1,000.00, which becomes the default payment amount below.
                Label16.Text = Format((NULD(Tbl, 0, "a_kreditutari") / NULN(Tbl, 0, "a_vadeay")), "##,###.#0")

                Ttextbox1.TextBox1.Text = TTAR.TARIH
                TextBox2.Text = ""
                Tsayi1.TextBox1.Text = Val(V_SIL(Label16.Text))
                ' K_IDD, BNK_TUR and BNK_ID set to "0" mark a new payment. Button7 deletes an
                ' older payment only when BNK_TUR is not "0".
                K_IDD.Text = "0"
                BNK_TUR.Text = "0"
                BNK_ID.Text = "0"
                ComboBox1.Text = Sozlukde_Bul("Açık", L_LISAN)
                O_KASA.T_Kod.Tag = ""
                O_KASA.T_Kod.Text = ""
                O_KASA.T_Adi.Text = ""
                O_BANKA.T_Kod.Tag = ""
                O_BANKA.T_Kod.Text = ""
                O_BANKA.T_Adi.Text = ""


                GroupBox1.Visible = False
                GroupBox2.Visible = True
            End If
        End If


    End Sub

    ''' <summary>
    ''' Opens the selected payment for editing. It checks both grid selections and re-reads the loan
    ''' and the payment row. It then restores the payment's mode, and its cash box or bank, from the
    ''' nakitgc movement the detail row points to (a_rtur, a_rid).
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim ID As Long = 0
        Dim IDD As Long = 0
        Dim SQMT_STR As String = ""
        Dim BNK_TBL As New DataTable
        Dim Tbl As New DataTable
        Dim Tbl_Det As New DataTable
        Dim IX As Integer = 0

        Try
            ID = DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            SORU("Uyarı", "Düzeltilecek kayıt seçilmemiş.", "T")
            DGV1.Focus()
            Exit Sub
        End Try

        If ID = 0 Then
            SORU("Uyarı", "Düzeltilecek kayıt seçilmemiş.", "T")
            DGV1.Focus()
        Else
            ' A payment is identified by the loan id plus the a_sira of the selected payment-grid
            ' row.
            Try
                IDD = DGV2.X_NULN(DGV2.X_Secili_Satir, "a_sira")
            Catch ex As Exception
                SORU("Uyarı", "Düzeltilecek kayıt seçilmemiş.", "T")
                DGV2.Focus()
                Exit Sub
            End Try
            If IDD = 0 Then
                SORU("Uyarı", "Düzeltilecek kayıt seçilmemiş.", "T")
                DGV2.Focus()
            Else
                SQMT_STR = ""
                SQMT_STR = "SELECT a_id, a_bid, a_tarih, a_islno, a_belno, a_aciklama, a_tutar, a_faizorani, a_faiztutari, a_masraf, a_ekmasraf1, a_ekmasraf2, a_ekmasraf3, a_sigorta, a_kreditutari, a_vadeay, a_bnktur, a_bnkid"
                SQMT_STR = SQMT_STR & " FROM " & KUL.tfrm & "bnk_kredimas"
                SQMT_STR = SQMT_STR & " WHERE(a_id = " & ID & ")"

                Tbl = SQL_TABLO(SQMT_STR, "T", False, False, False)
                If Tbl.Rows.Count = 0 Then
                    SORU("Uyarı", "Düzeltilecek kayıt seçilmemiş. Başka bir kullanıcı silmiş olabilir.", "T")
                    DGV1.Focus()
                Else
                    ' The date, description and amount set here are overwritten below by the
                    ' payment's own values once its detail row is found.
                    K_ID.Tag = ID
                    K_ID.Text = NULA(Tbl, 0, "a_islno")
                    TextBox2.Text = NULA(Tbl, 0, "a_aciklama")
                    Ttextbox1.TextBox1.Text = NULA(Tbl, 0, "a_tarih")
                    Tsayi1.TextBox1.Text = NULD(Tbl, 0, "a_tutar")
                    Label9.Text = Format(NULD(Tbl, 0, "a_faiztutari"), "##,###.#0")

                    Label14.Text = NULA(Tbl, 0, "a_belno")
                    Label18.Text = NULA(Tbl, 0, "a_tarih")
                    Label4.Tag = NULN(Tbl, 0, "a_bid")
                    Label4.Text = VT_BILGI(KUL.tfrm & "banka", "a_id", "a_kod", NULN(Tbl, 0, "a_bid"))
                    Label7.Text = VT_BILGI(KUL.tfrm & "banka", "a_id", "a_adi", NULN(Tbl, 0, "a_bid"))
                    Label9.Text = NULA(Tbl, 0, "a_aciklama")


                    Label11.Text = Format(NULD(Tbl, 0, "a_kreditutari"), "##,###.#0")
                    Label12.Text = NULN(Tbl, 0, "a_vadeay")
                    Label16.Text = Format((NULD(Tbl, 0, "a_kreditutari") / NULN(Tbl, 0, "a_vadeay")), "##,###.#0")

                    SQMT_STR = ""
                    SQMT_STR = "SELECT  a_vtarih, a_aciklama, a_tutar, a_ba, a_rtur, a_rid"
                    SQMT_STR = SQMT_STR & " FROM " & KUL.tfrm & "bnk_kredidet"
                    SQMT_STR = SQMT_STR & " WHERE(a_id = " & ID & ") AND (a_sira = " & IDD & ")  AND (a_ba = N'A')"
                    SQMT_STR = SQMT_STR & " ORDER BY a_sira"
                    Tbl_Det = SQL_TABLO(SQMT_STR, "T", False, False, False)
                    If Tbl_Det.Rows.Count = 0 Then
                        SORU("Uyarı", "Düzeltilecek kayıt seçilmemiş. Başka bir kullanıcı silmiş olabilir.", "T")
                        DGV2.Focus()
                    Else
                        ' Storing the referenced type and id makes BNK_TUR non-zero, which tells
                        ' Button7 to remove this payment after saving its replacement.
                        BNK_TUR.Text = NULN(Tbl_Det, 0, "a_rtur")
                        BNK_ID.Text = NULN(Tbl_Det, 0, "a_rid")

                        Ttextbox1.TextBox1.Text = NULA(Tbl_Det, 0, "a_vtarih")
                        TextBox2.Text = NULA(Tbl_Det, 0, "a_aciklama")
                        Tsayi1.TextBox1.Text = NULD(Tbl_Det, 0, "a_tutar")
                        ' K_IDD keeps the old a_sira that KrediOdemeSil needs to find the row to
                        ' delete.
                        K_IDD.Text = IDD

                        ' A type 86 movement is open mode unless its origin (a_yertur) is a type
                        ' 91 transfer. The origin is fetched with a parameterized query so it can
                        ' be checked.
                        If BNK_TUR.Text = "86" Then
                            BNK_TBL = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_yertur, a_yerid FROM " & KUL.tper & "nakitgc WHERE a_tur = 86 AND a_id = @ID", "@ID", NULN(Tbl_Det, 0, "a_rid"))
                        End If
                        ' Open mode leaves both account selectors empty. BNK_TBL is read here only
                        ' for type 86, because AndAlso skips the right side otherwise.
                        If BNK_TUR.Text = "86" AndAlso NULN(BNK_TBL, 0, "a_yertur") <> 91 Then
                            ComboBox1.SelectedIndex = 0
                            O_KASA.T_Kod.Tag = ""
                            O_KASA.T_Kod.Text = ""
                            O_KASA.T_Adi.Text = ""
                            O_BANKA.T_Kod.Tag = ""
                            O_BANKA.T_Kod.Text = ""
                            O_BANKA.T_Adi.Text = ""
                        End If

                        ' Type 26 is a cash box payment, and the cash box id is the a_ref_id of
                        ' that movement.
                        If BNK_TUR.Text = "26" Then
                            ComboBox1.SelectedIndex = 1
                            SQMT_STR = ""
                            SQMT_STR = "SELECT a_tur, a_id, a_ref_id, a_mebla"
                            SQMT_STR = SQMT_STR & " FROM " & KUL.tper & "nakitgc"
                            SQMT_STR = SQMT_STR & " WHERE (a_tur = " & NULN(Tbl_Det, 0, "a_rtur") & ") AND (a_id = " & NULN(Tbl_Det, 0, "a_rid") & ")"
                            BNK_TBL = SQL_TABLO(SQMT_STR, "T", False, False, False)
                            O_KASA.T_Kod.Tag = NULN(BNK_TBL, 0, "a_ref_id")
                            O_KASA.T_Kod.Text = VT_BILGI(KUL.tfrm & "kasa", "a_id", "a_kod", NULN(BNK_TBL, 0, "a_ref_id"))
                            O_KASA.T_Adi.Text = VT_BILGI(KUL.tfrm & "kasa", "a_id", "a_adi", NULN(BNK_TBL, 0, "a_ref_id"))

                            O_BANKA.T_Kod.Tag = ""
                            O_BANKA.T_Kod.Text = ""
                            O_BANKA.T_Adi.Text = ""
                        End If
                        ' Bank mode covers a direct 67 or 91 reference and a type 86 movement
                        ' whose origin is 91. For the latter, the lookup switches to the origin's
                        ' type and id. The paying bank is the a_banka_id of the movement found.
                        If BNK_TUR.Text = "67" Or BNK_TUR.Text = "91" Or (BNK_TUR.Text = "86" AndAlso NULN(BNK_TBL, 0, "a_yertur") = 91) Then
                            Dim B_TUR As Long = NULN(Tbl_Det, 0, "a_rtur")
                            Dim B_ID As Long = NULN(Tbl_Det, 0, "a_rid")
                            If BNK_TUR.Text = "86" Then
                                B_TUR = NULN(BNK_TBL, 0, "a_yertur")
                                B_ID = NULN(BNK_TBL, 0, "a_yerid")
                            End If

                            ComboBox1.SelectedIndex = 2
                            SQMT_STR = ""
                            SQMT_STR = "SELECT a_tur, a_id, a_banka_id, a_mebla"
                            SQMT_STR = SQMT_STR & " FROM " & KUL.tper & "nakitgc"
                            SQMT_STR = SQMT_STR & " WHERE (a_tur = " & B_TUR & ") AND (a_id = " & B_ID & ")"
                            BNK_TBL = SQL_TABLO(SQMT_STR, "T", False, False, False)
                            O_KASA.T_Kod.Tag = ""
                            O_KASA.T_Kod.Text = ""
                            O_KASA.T_Adi.Text = ""
                            O_BANKA.T_Kod.Tag = NULN(BNK_TBL, 0, "a_banka_id")
                            O_BANKA.T_Kod.Text = VT_BILGI(KUL.tfrm & "banka", "a_id", "a_kod", NULN(BNK_TBL, 0, "a_banka_id"))
                            O_BANKA.T_Adi.Text = VT_BILGI(KUL.tfrm & "banka", "a_id", "a_adi", NULN(BNK_TBL, 0, "a_banka_id"))
                        End If

                        GroupBox1.Visible = False
                        GroupBox2.Visible = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter in the description moves focus to the amount field and is marked handled, so no
    ''' character is added.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Tsayi1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the loan list with the current date range and bank filter.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        GOSTER()
    End Sub

    ''' <summary>
    ''' Deletes the selected payment. It first checks that the loan and payment rows still exist and
    ''' that the user confirms. KrediOdemeSil then does the removal, and GOSTER refreshes both
    ''' grids.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim ID As Long = 0
        Dim IDD As Long = 0
        Dim SQMT_STR As String = ""
        Dim BNK_TBL As New DataTable
        Dim Tbl As New DataTable
        Dim Tbl_Det As New DataTable
        Dim IX As Integer = 0
        Dim BIDD As Long = 0
        Dim BYER As Long = 0
        Dim BMEBLA As Double = 0
        Dim BANKA_ID As Long = 0
        Dim YER_TUR As Long = 0

        Try
            ID = DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            SORU("Uyarı", "Silinecek kayıt seçilmemiş.", "T")
            DGV1.Focus()
            Exit Sub
        End Try

        If ID = 0 Then
            SORU("Uyarı", "Silinecek kayıt seçilmemiş.", "T")
            DGV1.Focus()
        Else
            Try
                IDD = DGV2.X_NULN(DGV2.X_Secili_Satir, "a_sira")
            Catch ex As Exception
                SORU("Uyarı", "Silinecek kayıt seçilmemiş.", "T")
                DGV2.Focus()
                Exit Sub
            End Try
            If IDD = 0 Then
                SORU("Uyarı", "Silinecek kayıt seçilmemiş.", "T")
                DGV2.Focus()
            Else
                SQMT_STR = ""
                SQMT_STR = "SELECT a_id, a_bid, a_tarih, a_islno, a_belno, a_aciklama, a_tutar, a_faizorani, a_faiztutari, a_masraf, a_ekmasraf1, a_ekmasraf2, a_ekmasraf3, a_sigorta, a_kreditutari, a_vadeay, a_bnktur, a_bnkid"
                SQMT_STR = SQMT_STR & " FROM " & KUL.tfrm & "bnk_kredimas"
                SQMT_STR = SQMT_STR & " WHERE(a_id = " & ID & ")"

                Tbl = SQL_TABLO(SQMT_STR, "T", False, False, False)
                If Tbl.Rows.Count = 0 Then
                    SORU("Uyarı", "Silinecek kayıt seçilmemiş. Başka bir kullanıcı silmiş olabilir.", "T")
                    DGV1.Focus()
                Else
                    SQMT_STR = ""
                    SQMT_STR = "SELECT  a_vtarih, a_aciklama, a_tutar, a_ba, a_rtur, a_rid"
                    SQMT_STR = SQMT_STR & " FROM " & KUL.tfrm & "bnk_kredidet"
                    SQMT_STR = SQMT_STR & " WHERE(a_id = " & ID & ") AND (a_sira = " & IDD & ")  AND (a_ba = N'A')"
                    SQMT_STR = SQMT_STR & " ORDER BY a_sira"
                    Tbl_Det = SQL_TABLO(SQMT_STR, "T", False, False, False)
                    If Tbl_Det.Rows.Count = 0 Then
                        SORU("Uyarı", "Silinecek kayıt seçilmemiş. Başka bir kullanıcı silmiş olabilir.", "T")
                        DGV2.Focus()
                    Else

                        ' Any answer other than XL_Hayir goes on to the deletion.
                        If SORU("Uyarı", "Kredi Ödemesini Silmek İstiyor musunuz ? ", "HE") = XL_Hayir Then
                            DGV2.Focus()
                        Else
                            KrediOdemeSil(ID, IDD)
                            GOSTER()
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub KrediOdemeSil(ByVal ID As Long, ByVal IDD As Long)
        Dim SQMT_STR As String = " BEGIN TRAN " & vbCrLf
        SQMT_STR = SQMT_STR & " DECLARE @SIRADAKI TABLE (YERTUR INT,YERID INT,SIRA INT,KASA INT, BANKA INT) " & vbCrLf

        ' Step 1 deletes the detail row and keeps its a_rtur/a_rid, with NULL account ids.
        SQMT_STR = SQMT_STR & " delete from tbl_001_bnk_kredidet " & vbCrLf
        SQMT_STR = SQMT_STR & " Output deleted.a_rtur,deleted.a_rid,1,NULL,NULL INTO @SIRADAKI " & vbCrLf
        SQMT_STR = SQMT_STR & " where a_id =" & ID & " And a_sira =" & IDD & vbCrLf
        SQMT_STR = SQMT_STR & " " & vbCrLf
        ' Step 2 deletes the movement the detail row pointed to and keeps its origin and its cash
        ' box and bank ids.
        SQMT_STR = SQMT_STR & " DELETE FROM tbl_001_01_nakitgc " & vbCrLf
        SQMT_STR = SQMT_STR & " Output deleted.a_yertur,deleted.a_yerid,2,deleted.a_kasa_id,deleted.a_banka_id INTO @SIRADAKI" & vbCrLf
        SQMT_STR = SQMT_STR & " WHERE a_tur=(select YERTUR from @SIRADAKI where SIRA=1) " & vbCrLf
        SQMT_STR = SQMT_STR & " and a_id=(select YERID from @SIRADAKI where SIRA=1)" & vbCrLf
        SQMT_STR = SQMT_STR & " " & vbCrLf
        ' Step 3 deletes every other movement that shares that origin (a_yertur, a_yerid), such as
        ' counterpart entries written with the same origin values.
        SQMT_STR = SQMT_STR & " DELETE FROM tbl_001_01_nakitgc" & vbCrLf
        SQMT_STR = SQMT_STR & " Output deleted.a_yertur,deleted.a_yerid,3,deleted.a_kasa_id,deleted.a_banka_id INTO @SIRADAKI" & vbCrLf
        SQMT_STR = SQMT_STR & " WHERE a_yertur=(select YERTUR from @SIRADAKI where SIRA=2) " & vbCrLf
        SQMT_STR = SQMT_STR & " and a_yerid=(select YERID from @SIRADAKI where SIRA=2)" & vbCrLf
        SQMT_STR = SQMT_STR & " " & vbCrLf
        ' The loop recomputes balances only for the accounts captured in steps 2 and 3; step 1
        ' rows carry no account.
        SQMT_STR = SQMT_STR & " DECLARE @SIRA INT=2" & vbCrLf
        SQMT_STR = SQMT_STR & " WHILE (@SIRA<=3)" & vbCrLf
        SQMT_STR = SQMT_STR & " BEGIN " & vbCrLf
        SQMT_STR = SQMT_STR & "    DECLARE @KASA INT" & vbCrLf
        SQMT_STR = SQMT_STR & "    DECLARE @BANKA INT" & vbCrLf
        SQMT_STR = SQMT_STR & "    DECLARE @BORC FLOAT" & vbCrLf
        SQMT_STR = SQMT_STR & "    DECLARE @ALACAK FLOAT" & vbCrLf
        SQMT_STR = SQMT_STR & "    SELECT @KASA=KASA,@BANKA=BANKA FROM @SIRADAKI WHERE SIRA=@SIRA" & vbCrLf
        ' A bank id takes precedence; a cash box is recomputed only when the captured row has no
        ' bank.
        SQMT_STR = SQMT_STR & "    IF @BANKA is not null" & vbCrLf
        SQMT_STR = SQMT_STR & "    BEGIN" & vbCrLf
        ' The balance comes from all remaining movements of the account, counting 'G' amounts as
        ' debit and 'C' as credit. Debit 5,000 and credit 3,000 give a_bakiye 2,000 with type 'B'.
        ' Debit 3,000 and credit 5,000 give 2,000 with type 'A'. Equal sums give 0 and a blank
        ' type.
        SQMT_STR = SQMT_STR & "    SELECT @BORC=ISNULL(SUM(CASE WHEN a_gc='G' THEN a_mebla ELSE 0 END ),0)," & vbCrLf
        SQMT_STR = SQMT_STR & "    @ALACAK=ISNULL(SUM(CASE WHEN a_gc='C' THEN a_mebla ELSE 0 END ),0)" & vbCrLf
        SQMT_STR = SQMT_STR & "    FROM tbl_001_01_nakitgc WHERE a_banka_id=@BANKA" & vbCrLf
        SQMT_STR = SQMT_STR & "        IF (@BORC>@ALACAK)" & vbCrLf
        SQMT_STR = SQMT_STR & "        BEGIN" & vbCrLf
        SQMT_STR = SQMT_STR & "        UPDATE tbl_001_banka set a_bakiye=@BORC-@ALACAK,a_bakiyetur='B'," & vbCrLf
        SQMT_STR = SQMT_STR & "        a_bbakiye=@BORC,a_abakiye=@ALACAK where a_id=@BANKA" & vbCrLf
        SQMT_STR = SQMT_STR & "        END ELSE IF (@BORC<@ALACAK)" & vbCrLf
        SQMT_STR = SQMT_STR & "        BEGIN" & vbCrLf
        SQMT_STR = SQMT_STR & "        UPDATE tbl_001_banka set a_bakiye=ABS(@ALACAK-@BORC),a_bakiyetur='A'," & vbCrLf
        SQMT_STR = SQMT_STR & "        a_bbakiye=@BORC,a_abakiye=@ALACAK where a_id=@BANKA" & vbCrLf
        SQMT_STR = SQMT_STR & "        END ELSE BEGIN" & vbCrLf
        SQMT_STR = SQMT_STR & "        UPDATE tbl_001_banka set a_bakiye=0,a_bakiyetur=' '," & vbCrLf
        SQMT_STR = SQMT_STR & "        a_bbakiye=@BORC,a_abakiye=@ALACAK where a_id=@BANKA" & vbCrLf
        SQMT_STR = SQMT_STR & "         END  " & vbCrLf
        SQMT_STR = SQMT_STR & "    END ELSE IF @KASA is not null" & vbCrLf
        SQMT_STR = SQMT_STR & "    BEGIN" & vbCrLf
        SQMT_STR = SQMT_STR & "    SELECT @BORC=ISNULL(SUM(CASE WHEN a_gc='G' THEN a_mebla ELSE 0 END ),0)," & vbCrLf
        SQMT_STR = SQMT_STR & "    @ALACAK=ISNULL(SUM(CASE WHEN a_gc='C' THEN a_mebla ELSE 0 END ),0)" & vbCrLf
        SQMT_STR = SQMT_STR & "    FROM tbl_001_01_nakitgc WHERE a_kasa_id=@KASA" & vbCrLf
        SQMT_STR = SQMT_STR & "        IF (@BORC>@ALACAK)" & vbCrLf
        SQMT_STR = SQMT_STR & "        BEGIN" & vbCrLf
        SQMT_STR = SQMT_STR & "        UPDATE tbl_001_kasa set a_bakiye=@BORC-@ALACAK,a_bakiyetur='B'," & vbCrLf
        SQMT_STR = SQMT_STR & "        a_bbakiye=@BORC,a_abakiye=@ALACAK where a_id=@KASA" & vbCrLf
        SQMT_STR = SQMT_STR & "        END ELSE IF (@BORC<@ALACAK)" & vbCrLf
        SQMT_STR = SQMT_STR & "        BEGIN" & vbCrLf
        SQMT_STR = SQMT_STR & "        UPDATE tbl_001_kasa set a_bakiye=ABS(@ALACAK-@BORC),a_bakiyetur='A'," & vbCrLf
        SQMT_STR = SQMT_STR & "        a_bbakiye=@BORC,a_abakiye=@ALACAK where a_id=@KASA" & vbCrLf
        SQMT_STR = SQMT_STR & "        END ELSE BEGIN" & vbCrLf
        SQMT_STR = SQMT_STR & "        UPDATE tbl_001_kasa set a_bakiye=0,a_bakiyetur=' '," & vbCrLf
        SQMT_STR = SQMT_STR & "        a_bbakiye=@BORC,a_abakiye=@ALACAK where a_id=@KASA" & vbCrLf
        SQMT_STR = SQMT_STR & "         End" & vbCrLf
        SQMT_STR = SQMT_STR & "    End" & vbCrLf
        SQMT_STR = SQMT_STR & "    SET @SIRA=@SIRA+1" & vbCrLf
        SQMT_STR = SQMT_STR & "    End " & vbCrLf
        SQMT_STR = SQMT_STR & " COMMIT TRAN" & vbCrLf

        ' The literal prefix tbl_001_ is replaced by KUL.tfrm, so every table name in the batch
        ' takes the current prefix before it runs.
        SQMT_STR = SQMT_STR.Replace("tbl_001_", KUL.tfrm)

        eyaz.eyazdll4.SQL_KOS(SQMT_STR, False)
    End Sub

    ''' <summary>
    ''' Saves the payment shown in the panel in the mode chosen in ComboBox1. Each mode inserts its
    ''' nakitgc movement(s), updates balances through BG, then adds a bnk_kredidet row with a_ba 'A'
    ''' that points at the movement. When editing, the old payment is removed only after the new
    ''' detail row is written, and on success the form returns to the refreshed list.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim SQMT_STR As String = ""
        Dim TBL As New DataTable
        Dim Kredi_ID As Long = 0
        Dim Banka_ID As Long = 0
        Dim Kasa_ID As Long = 0
        Dim GC As String = ""
        Dim TUR As Long = 0
        Dim ID As Long = 0
        Dim SORA As Long = 0
        Dim CCR As Double = 0


        ' Cash box and bank modes need a selected account, and bank mode also refuses the loan's
        ' own bank as the payer.
        If ComboBox1.Text = Sozlukde_Bul("Kasa", L_LISAN) Then
            If Val(O_KASA.T_Kod.Tag) = 0 Then
                SORU("Uyarı", "Kasa Seçilmeden Ödeme Yapılamaz.", "T")
                O_KASA.Focus()
                Exit Sub
            End If
        End If

        If ComboBox1.Text = Sozlukde_Bul("Banka", L_LISAN) Then
            If Val(O_BANKA.T_Kod.Tag) = 0 Then
                SORU("Uyarı", "Banka Seçilmeden Ödeme Yapılamaz.", "T")
                O_BANKA.Focus()
                Exit Sub
            End If
            If Val(O_BANKA.T_Kod.Tag) = Val(Label4.Tag) Then
                SORU("Uyarı", "Kredinin Çekildiği Banka Ödeme Bankası Olamaz..", "T")
                O_BANKA.Focus()
                Exit Sub
            End If
        End If

        ' This is read before BNK_TUR is reset; a non-zero value means Button4 opened the panel
        ' for an existing payment.
        Dim ESKI_SIL As Boolean = (BNK_TUR.Text <> "0")

        BNK_TUR.Text = "0"
        ' Open mode writes one type 86 'C' movement on the loan's bank. Its origin points to
        ' itself: a_yertur is 86 and a_yerid is its own id.
        If ComboBox1.Text = Sozlukde_Bul("Açık", L_LISAN) Then
            TUR = 86
            ' TSAY.MAX_FIS_BANKA supplies the id used for the movement and for its ÖKRD- document
            ' numbers.
            ID = TSAY.MAX_FIS_BANKA(TUR, 1)
            SQMT_STR = ""
            SQMT_STR = "INSERT INTO " & KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_banka_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
            SQMT_STR = SQMT_STR & " SELECT "
            SQMT_STR = SQMT_STR & " " & TUR & " AS a_tur, "
            SQMT_STR = SQMT_STR & " " & ID & " AS a_id, "
            SQMT_STR = SQMT_STR & " N'C' AS a_gc, "
            SQMT_STR = SQMT_STR & " " & Val(Label4.Tag) & " AS a_banka_id, "
            SQMT_STR = SQMT_STR & " N'ÖKRD-" & ID & "' AS a_islemno, "
            SQMT_STR = SQMT_STR & " N'ÖKRD-" & ID & "' AS a_belgeno, "
            SQMT_STR = SQMT_STR & "  " & 0 & "  AS a_ref_id, "
            SQMT_STR = SQMT_STR & " N'" & Ttextbox1.TarihUk & "' AS a_tarih, "
            SQMT_STR = SQMT_STR & " N'" & TIRNAK_TEM(TextBox2.Text) & "' AS a_ack, "
            SQMT_STR = SQMT_STR & " " & Val(V_SIL(Tsayi1.TextBox1.Text)) & " AS a_mebla, "
            SQMT_STR = SQMT_STR & " 'BNKKRD' AS a_yer, "
            SQMT_STR = SQMT_STR & " " & TUR & " AS a_yertur, "
            SQMT_STR = SQMT_STR & " " & ID & " AS a_yerid, "
            SQMT_STR = SQMT_STR & " N'" & KUL.KOD & "' AS a_cuser, "
            SQMT_STR = SQMT_STR & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
            SQMT_STR = SQMT_STR & " N'" & Date.Now.ToShortTimeString & "' AS a_ctime, "
            SQMT_STR = SQMT_STR & " N'" & KUL.KOD & "' AS a_muser, "
            SQMT_STR = SQMT_STR & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
            SQMT_STR = SQMT_STR & " N'" & Date.Now.ToShortTimeString & "' AS a_mtime;"

            If SQL_KOS(SQMT_STR) = True Then
                ' The loan bank's balance is changed with "A+" by the payment amount.
                BG.banka_guncelle(Val(Label4.Tag), Val(V_SIL(Tsayi1.TextBox1.Text)), "A+")
                SQMT_STR = ""
                ' A new payment takes the a_sira one below the smallest existing 'A' row of the
                ' loan. With rows 1 and 2 present the new row gets 0, and the next one -1, so the
                ' value is never one already used.
                SQMT_STR = "SELECT MIN(a_sira) AS EKID"
                SQMT_STR = SQMT_STR & " FROM " & KUL.tfrm & "bnk_kredidet"
                SQMT_STR = SQMT_STR & " WHERE (a_ba = N'A') AND (a_id = " & Val(K_ID.Tag) & ")"
                TBL = SQL_TABLO(SQMT_STR, "T", False, False, False)
                SORA = NULN(TBL, 0, "EKID") - 1
                SQMT_STR = ""
                SQMT_STR = "INSERT INTO " & KUL.tfrm & "bnk_kredidet (a_id, a_sira, a_ba, a_refid, a_rtur, a_rid, a_vtarih, a_aciklama, a_tutar )"
                SQMT_STR = SQMT_STR & " Values "
                SQMT_STR = SQMT_STR & " ( "
                SQMT_STR = SQMT_STR & " " & Val(K_ID.Tag) & ", "
                SQMT_STR = SQMT_STR & " " & SORA & ", "
                SQMT_STR = SQMT_STR & " N'A', "
                SQMT_STR = SQMT_STR & " " & Val(Label4.Tag) & ", "
                SQMT_STR = SQMT_STR & " " & TUR & ", "
                SQMT_STR = SQMT_STR & " " & ID & ", "
                SQMT_STR = SQMT_STR & " N'" & Ttextbox1.TarihUk & "', "
                SQMT_STR = SQMT_STR & " N'" & TextBox2.Text.Replace("'", " ") & "', "
                ' Str writes the amount with a period as the decimal separator whatever the
                ' culture.
                SQMT_STR = SQMT_STR & " " & Str(Val(V_SIL(Tsayi1.TextBox1.Text))) & " "
                SQMT_STR = SQMT_STR & " ) "
                If SQL_KOS(SQMT_STR, False) = True Then
                    ' The old payment is removed only after its replacement is stored. Its a_sira
                    ' from K_IDD differs from the new one, which is below every existing row.
                    If ESKI_SIL Then KrediOdemeSil(Val(K_ID.Tag), Val(K_IDD.Text))
                    SORU("Bilgi", "Kayıt Eklendi", "T")
                    ' PerformClick runs Button1's handler, which shows the list and reloads it.
                    Button1.PerformClick()
                    DGV1.Focus()
                End If
            End If
        End If

        ' Cash box mode writes a type 26 'G' movement with the loan's bank in a_banka_id and the
        ' cash box in a_ref_id. It then adds a TERS_ISLEM entry carrying the same document numbers
        ' and origin (26, id).
        If ComboBox1.Text = Sozlukde_Bul("Kasa", L_LISAN) Then
            TUR = 26
            GC = "G"
            Kasa_ID = Val(O_KASA.T_Kod.Tag)
            Banka_ID = Val(Label4.Tag)
            If Kasa_ID = 0 Then
                eyaz.eyazdll4.SORU("Uyarı", "Kasa Seçilmeden Ödeme Yapılamaz.", "T")
                O_KASA.Focus()
                Exit Sub
            End If
            ID = TSAY.MAX_FIS_BANKA(TUR, 1)
            SQMT_STR = ""
            SQMT_STR = "INSERT INTO " & KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_banka_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
            SQMT_STR = SQMT_STR & " SELECT "
            SQMT_STR = SQMT_STR & " " & TUR & " AS a_tur, "
            SQMT_STR = SQMT_STR & " " & ID & " AS a_id, "
            SQMT_STR = SQMT_STR & " N'" & GC & "' AS a_gc, "
            SQMT_STR = SQMT_STR & " " & Banka_ID & " AS a_banka_id, "
            SQMT_STR = SQMT_STR & " N'ÖKRD-" & ID & "' AS a_islemno, "
            SQMT_STR = SQMT_STR & " N'ÖKRD-" & ID & "' AS a_belgeno, "
            SQMT_STR = SQMT_STR & "  " & Kasa_ID & "  AS a_ref_id, "
            SQMT_STR = SQMT_STR & " N'" & Ttextbox1.TarihUk & "' AS a_tarih, "
            SQMT_STR = SQMT_STR & " N'" & TIRNAK_TEM(TextBox2.Text) & "' AS a_ack, "
            SQMT_STR = SQMT_STR & " " & Str(Val(V_SIL(Tsayi1.TextBox1.Text))) & " AS a_mebla, "
            SQMT_STR = SQMT_STR & " 'BNKKRD' AS a_yer, "
            SQMT_STR = SQMT_STR & " " & TUR & " AS a_yertur, "
            SQMT_STR = SQMT_STR & " " & ID & " AS a_yerid, "
            SQMT_STR = SQMT_STR & " N'" & KUL.KOD & "' AS a_cuser, "
            SQMT_STR = SQMT_STR & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
            SQMT_STR = SQMT_STR & " N'" & Date.Now.ToShortTimeString & "' AS a_ctime, "
            SQMT_STR = SQMT_STR & " N'" & KUL.KOD & "' AS a_muser, "
            SQMT_STR = SQMT_STR & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
            SQMT_STR = SQMT_STR & " N'" & Date.Now.ToShortTimeString & "' AS a_mtime;"

            If SQL_KOS(SQMT_STR) = True Then
                Dim BIR As New eyaz.eyazdll4.TERS_ISLEM
                BIR.T03_T_ID = Kasa_ID
                BIR.T04_ISLEM_NO = "ÖKRD-" & ID
                BIR.T05_BELGE_NO = "ÖKRD-" & ID
                BIR.T06_REF_ID = Kasa_ID
                BIR.T07_TARIH = Ttextbox1.TextBox1.Text
                BIR.T08_ACK = TIRNAK_TEM(TextBox2.Text)
                BIR.T09_MEBLA = Val(V_SIL(Tsayi1.TextBox1.Text))
                BIR.T10_YER = "BNKKRD"
                BIR.T11_YER_ID = ID
                BIR.T12_YER_TUR = TUR
                ' Balances and the detail row are written only when BIR.EKLE reports success. With
                ' GC 'G', the loan bank gets "B+" and the cash box "A+".
                If BIR.EKLE(TUR) = True Then
                    If GC = "G" Then
                        BG.banka_guncelle(Banka_ID, Val(V_SIL(Tsayi1.TextBox1.Text)), "B+")
                        BG.kasa_guncelle(Kasa_ID, Val(V_SIL(Tsayi1.TextBox1.Text)), "A+")
                    End If
                    If GC = "C" Then
                        BG.banka_guncelle(Banka_ID, Val(V_SIL(Tsayi1.TextBox1.Text)), "A+")
                        BG.kasa_guncelle(Kasa_ID, Val(V_SIL(Tsayi1.TextBox1.Text)), "B+")
                    End If
                    SQMT_STR = ""
                    SQMT_STR = "SELECT MIN(a_sira) AS EKID"
                    SQMT_STR = SQMT_STR & " FROM " & KUL.tfrm & "bnk_kredidet"
                    SQMT_STR = SQMT_STR & " WHERE (a_ba = N'A') AND (a_id = " & Val(K_ID.Tag) & ")"
                    TBL = SQL_TABLO(SQMT_STR, "T", False, False, False)
                    SORA = NULN(TBL, 0, "EKID") - 1
                    SQMT_STR = ""
                    SQMT_STR = "INSERT INTO " & KUL.tfrm & "bnk_kredidet (a_id, a_sira, a_ba, a_refid, a_rtur, a_rid, a_vtarih, a_aciklama, a_tutar )"
                    SQMT_STR = SQMT_STR & " Values "
                    SQMT_STR = SQMT_STR & " ( "
                    SQMT_STR = SQMT_STR & " " & Val(K_ID.Tag) & ", "
                    SQMT_STR = SQMT_STR & " " & SORA & ", "
                    SQMT_STR = SQMT_STR & " N'A', "
                    SQMT_STR = SQMT_STR & " " & Val(Label4.Tag) & ", "
                    SQMT_STR = SQMT_STR & " " & TUR & ", "
                    SQMT_STR = SQMT_STR & " " & ID & ", "
                    SQMT_STR = SQMT_STR & " N'" & Ttextbox1.TarihUk & "', "
                    SQMT_STR = SQMT_STR & " N'" & TextBox2.Text.Replace("'", " ") & "', "
                    SQMT_STR = SQMT_STR & " " & Str(Val(V_SIL(Tsayi1.TextBox1.Text))) & " "
                    SQMT_STR = SQMT_STR & " ) "
                    If SQL_KOS(SQMT_STR, False) = True Then
                        If ESKI_SIL Then KrediOdemeSil(Val(K_ID.Tag), Val(K_IDD.Text))
                        SORU("Bilgi", "Kayıt Eklendi", "T")
                        Button1.PerformClick()
                        DGV1.Focus()
                    End If
                End If
            End If
        End If

        ' Bank mode writes two movements: first a type 91 transfer on the paying bank, then a type
        ' 86 'C' movement on the loan bank whose origin (a_yertur, a_yerid) is that 91 movement.
        ' The detail row points at the 91 movement, which lets Button4 restore the mode and
        ' KrediOdemeSil remove both movements.
        If ComboBox1.Text = Sozlukde_Bul("Banka", L_LISAN) Then
            TUR = 91
            ' The in/out flag for the transfer is read from a_gc of the maxid row whose a_id is
            ' 91.
            GC = Trim(eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tper & "maxid", "a_id", "a_gc", TUR))
            ' Kasa_ID holds the loan's bank in this mode, and that value goes into a_ref_id of the
            ' transfer.
            Kasa_ID = Val(Label4.Tag)
            Banka_ID = Val(O_BANKA.T_Kod.Tag)

            ID = TSAY.MAX_FIS_BANKA(TUR, 1)
            SQMT_STR = ""
            SQMT_STR = "INSERT INTO " & KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_banka_id, a_bloke, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla,"
            SQMT_STR = SQMT_STR & "  a_yer, a_yertur, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime,  a_vtarih, a_ttarih)"
            SQMT_STR = SQMT_STR & " SELECT "
            SQMT_STR = SQMT_STR & " " & TUR & " AS a_tur, "
            SQMT_STR = SQMT_STR & " " & ID & " AS a_id, "
            SQMT_STR = SQMT_STR & " N'" & GC & "' AS a_gc, "
            SQMT_STR = SQMT_STR & " " & Banka_ID & " AS a_banka_id, "
            SQMT_STR = SQMT_STR & " 0 AS a_bloke, "
            SQMT_STR = SQMT_STR & " N'ÖKRD-" & ID & "' AS a_islemno, "
            SQMT_STR = SQMT_STR & " N'ÖKRD-" & ID & "' AS a_belgeno, "
            SQMT_STR = SQMT_STR & "  " & Kasa_ID & "  AS a_ref_id, "
            SQMT_STR = SQMT_STR & " N'" & Ttextbox1.TarihUk & "' AS a_tarih, "
            SQMT_STR = SQMT_STR & " N'" & TIRNAK_TEM(TextBox2.Text) & " Kredi Ödemesi ' AS a_ack, "
            ' Tsayi1.D_Deger supplies the amount for this movement and for the paying bank's
            ' balance update.
            SQMT_STR = SQMT_STR & " " & Tsayi1.D_Deger & " AS a_mebla, "
            SQMT_STR = SQMT_STR & " 'BNKKRD' AS a_yer, "
            SQMT_STR = SQMT_STR & " " & TUR & " AS a_yertur, "
            SQMT_STR = SQMT_STR & " " & ID & " AS a_yerid, "
            SQMT_STR = SQMT_STR & " N'" & KUL.KOD & "' AS a_cuser, "
            SQMT_STR = SQMT_STR & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
            SQMT_STR = SQMT_STR & " N'" & Date.Now.ToShortTimeString & "' AS a_ctime, "
            SQMT_STR = SQMT_STR & " N'" & KUL.KOD & "' AS a_muser, "
            SQMT_STR = SQMT_STR & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
            SQMT_STR = SQMT_STR & " N'" & Date.Now.ToShortTimeString & "' AS a_mtime,"
            SQMT_STR = SQMT_STR & " N'" & Ttextbox1.TarihUk & "'  AS a_vtarih, "
            SQMT_STR = SQMT_STR & " '" & Ttextbox1.TarihUk & "'  AS a_ttarih "

            If SQL_KOS(SQMT_STR) = True Then

                BG.banka_guncelle(Banka_ID, Tsayi1.D_Deger, "A+")
                ' IxBanka_ID and IxKasa_ID keep the 91 movement's type and id before TUR and ID
                ' are reused for the 86 movement.
                Dim IxBanka_ID As Integer = TUR
                Dim IxKasa_ID As Integer = ID


                TUR = 86
                ID = TSAY.MAX_FIS_BANKA(TUR, 1)
                SQMT_STR = ""
                SQMT_STR = "INSERT INTO " & KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_banka_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
                SQMT_STR = SQMT_STR & " SELECT "
                SQMT_STR = SQMT_STR & " " & TUR & " AS a_tur, "
                SQMT_STR = SQMT_STR & " " & ID & " AS a_id, "
                SQMT_STR = SQMT_STR & " N'C' AS a_gc, "
                SQMT_STR = SQMT_STR & " " & Val(Label4.Tag) & " AS a_banka_id, "
                SQMT_STR = SQMT_STR & " N'ÖKRD-" & ID & "' AS a_islemno, "
                SQMT_STR = SQMT_STR & " N'ÖKRD-" & ID & "' AS a_belgeno, "
                SQMT_STR = SQMT_STR & "  " & 0 & "  AS a_ref_id, "
                SQMT_STR = SQMT_STR & " N'" & Ttextbox1.TarihUk & "' AS a_tarih, "
                SQMT_STR = SQMT_STR & " N'" & TIRNAK_TEM(TextBox2.Text) & "' AS a_ack, "
                SQMT_STR = SQMT_STR & " " & Val(V_SIL(Tsayi1.TextBox1.Text)) & " AS a_mebla, "
                SQMT_STR = SQMT_STR & " 'BNKKRD' AS a_yer, "
                SQMT_STR = SQMT_STR & " " & IxBanka_ID & " AS a_yertur, "
                SQMT_STR = SQMT_STR & " " & IxKasa_ID & " AS a_yerid, "
                SQMT_STR = SQMT_STR & " N'" & KUL.KOD & "' AS a_cuser, "
                SQMT_STR = SQMT_STR & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
                SQMT_STR = SQMT_STR & " N'" & Date.Now.ToShortTimeString & "' AS a_ctime, "
                SQMT_STR = SQMT_STR & " N'" & KUL.KOD & "' AS a_muser, "
                SQMT_STR = SQMT_STR & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
                SQMT_STR = SQMT_STR & " N'" & Date.Now.ToShortTimeString & "' AS a_mtime;"

                SQL_KOS(SQMT_STR, False)

                BG.banka_guncelle(Val(Label4.Tag), Val(V_SIL(Tsayi1.TextBox1.Text)), "A+")

                SQMT_STR = ""
                ' The same a_sira rule applies as in the other modes: one below the smallest
                ' existing 'A' row.
                SQMT_STR = "SELECT MIN(a_sira) AS EKID"
                SQMT_STR = SQMT_STR & " FROM " & KUL.tfrm & "bnk_kredidet"
                SQMT_STR = SQMT_STR & " WHERE (a_ba = N'A') AND (a_id = " & Val(K_ID.Tag) & ")"
                TBL = SQL_TABLO(SQMT_STR, "T", False, False, False)
                SORA = NULN(TBL, 0, "EKID") - 1
                SQMT_STR = ""
                SQMT_STR = "INSERT INTO " & KUL.tfrm & "bnk_kredidet (a_id, a_sira, a_ba, a_refid, a_rtur, a_rid, a_vtarih, a_aciklama, a_tutar )"
                SQMT_STR = SQMT_STR & " Values "
                SQMT_STR = SQMT_STR & " ( "
                SQMT_STR = SQMT_STR & " " & Val(K_ID.Tag) & ", "
                SQMT_STR = SQMT_STR & " " & SORA & ", "
                SQMT_STR = SQMT_STR & " N'A', "
                SQMT_STR = SQMT_STR & " " & Val(Label4.Tag) & ", "
                ' a_rtur/a_rid point to the 91 movement, not the 86 one, so that Button4 and
                ' KrediOdemeSil start from the transfer.
                SQMT_STR = SQMT_STR & " " & IxBanka_ID & ", "
                SQMT_STR = SQMT_STR & " " & IxKasa_ID & ", "
                SQMT_STR = SQMT_STR & " N'" & Ttextbox1.TarihUk & "', "
                SQMT_STR = SQMT_STR & " N'" & TextBox2.Text.Replace("'", " ") & "', "
                SQMT_STR = SQMT_STR & " " & Str(Val(V_SIL(Tsayi1.TextBox1.Text))) & " "
                SQMT_STR = SQMT_STR & " ) "
                If SQL_KOS(SQMT_STR, False) = True Then
                    If ESKI_SIL Then KrediOdemeSil(Val(K_ID.Tag), Val(K_IDD.Text))
                    SORU("Bilgi", "Kayıt Eklendi", "T")
                    Button1.PerformClick()
                    DGV1.Focus()
                End If

            End If
        End If
    End Sub


    ''' <summary>
    ''' Runs on each focused-row change of the loan grid. It puts the row's loan amount in Label27
    ''' before calling GOSTER_DET, which reads it to compute the remaining balance. Without a
    ''' readable row, both values fall back to 0.
    ''' </summary>
    Private Sub DG1_CurrentCellChanged(sender As Object, e As System.EventArgs) Handles DGV1.XGrid_FocusedRowChanged
        Dim K_ID As Long = 0
        Dim TUTAR As Double = 0

        Try
            K_ID = DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id")
            TUTAR = DGV1.X_NULD(DGV1.X_Secili_Satir, "a_kreditutari")
        Catch ex As Exception
            K_ID = 0
            TUTAR = 0
        End Try

        Label27.Text = Format(TUTAR, "##,###.#0")
        GOSTER_DET(K_ID)
    End Sub

    ''' <summary>
    ''' Enables only the selector that matches the chosen mode, and open mode leaves both disabled.
    ''' Button7 checks the mode against the same translated texts.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        O_KASA.Enabled = False
        O_BANKA.Enabled = False
        If ComboBox1.Text = Sozlukde_Bul("Kasa", L_LISAN) Then
            O_KASA.Enabled = True
        Else
            If ComboBox1.Text = Sozlukde_Bul("Banka", L_LISAN) Then
                O_BANKA.Enabled = True
            End If
        End If
    End Sub
End Class
