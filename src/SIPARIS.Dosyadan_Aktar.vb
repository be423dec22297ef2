' The code shows stock and order balances for the selected grid row, opens and closes a few
' panels, links a quote through a dialog, and imports order lines from a delimited text file.
' Sip_Det_Sat reads the stock row for the current XGrid1 row. It then sums the open quantities in
' sipdet for two a_tur values and fills labels 65 to 71. The import and the quote link both need a
' saved document, so each first presses Button7 when KKON still shows X_YENI_KAYIT. Both use
' FTUR.Tag and K_ID.Text as the document key in every query, and both finish by reloading the
' lines through stok_fisi.
Imports System.Linq

Imports eyaz
Imports eyaz.eyazdll4
Imports System.Text


Imports System.Math
Imports System.IO
Imports System.IO.Path
Imports FastReport
Imports FastReport.Utils
Imports DevExpress.XtraEditors

Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form

    Public Sub Sip_Det_Sat()

        Dim SQL As String = ""
        Dim TBL As New DataTable


        ' Runs only while the GroupBox7 panel is shown, so hidden labels are not refreshed and no
        ' queries are made.
        If GroupBox7.Visible = False Then Exit Sub

        Dim S_ID As Long = 0
        Dim Elde As Double = 0
        Dim Sipde As Double = 0
        Dim Alinacak As Double = 0
        Dim Tarih As String = "../../...."


        SQL = ""
        SQL = "SELECT a_id, a_kod, a_adi, a_kalan"
        SQL = SQL & " FROM " & KUL.tfrm & "stok"
        ' The stock code is read from the "skod" cell of XGrid1's current row. Single quotes are
        ' doubled so the code can sit inside the N'...' literal.
        SQL = SQL & " WHERE (a_kod = N'" & Replace(eyazdll4.NULA(XGrid1, XGrid1.CurrentCell.RowIndex, "skod"), "'", "''") & "')"
        TBL = SQL_TABLO_2005(B_SQL, SQL, "T")

        ' With no stock row for that code, the labels are reset to zeros and the placeholder date,
        ' and the sipdet queries that need S_ID are not run.
        If TBL.Rows.Count = 0 Then
            Label65.Text = ""
            Label66.Text = ""
            Label67.Text = "0"
            Label68.Text = "0"
            Label69.Text = "0"
            Label70.Text = "0"
            Label71.Text = "../../...."
            Exit Sub
        End If

        S_ID = NULN(TBL, 0, "a_id")
        Elde = NULD(TBL, 0, "a_kalan")

        SQL = ""
        ' Open quantity is a_mik minus a_kapamik, summed over every sipdet line of this stock with
        ' a_tur 34. The next query does the same for a_tur 33.
        SQL = "SELECT SUM(a_mik - a_kapamik) AS Kalan"
        SQL = SQL & " FROM " & KUL.tper & "sipdet"
        SQL = SQL & " WHERE (a_tur = 34) AND (a_stok_id = " & S_ID & ")"

        TBL = SQL_TABLO_2005(B_SQL, SQL, "T")
        Sipde = NULD(TBL, 0, "Kalan")

        SQL = ""
        SQL = "SELECT SUM(a_mik - a_kapamik) AS Kalan"
        SQL = SQL & " FROM " & KUL.tper & "sipdet"
        SQL = SQL & " WHERE (a_tur = 33) AND (a_stok_id = " & S_ID & ")"

        TBL = SQL_TABLO_2005(B_SQL, SQL, "T")
        Alinacak = NULD(TBL, 0, "Kalan")

        SQL = ""
        ' Only a_tur 34 lines that still have an open quantity are kept, joined to their header on
        ' a_tur and a_id and sorted by header date. Row 0 is the earliest of them, and its date
        ' goes to Label71.
        SQL = "SELECT sipdet.a_tur, sipdet.a_id, sipdet.a_stok_id, sipdet.a_mik - sipdet.a_kapamik AS Kalan, sipmas.a_tarih, sipmas.a_teslim"
        SQL = SQL & " FROM "
        SQL = SQL & " " & KUL.tper & "sipdet AS sipdet INNER JOIN"
        SQL = SQL & " " & KUL.tper & "sipmas AS sipmas ON sipdet.a_tur = sipmas.a_tur AND sipdet.a_id = sipmas.a_id"
        SQL = SQL & " WHERE (sipdet.a_tur = 34) AND (sipdet.a_mik - sipdet.a_kapamik > 0) AND (sipdet.a_stok_id = " & S_ID & ")"
        SQL = SQL & " ORDER BY sipmas.a_tarih"

        TBL = SQL_TABLO_2005(B_SQL, SQL, "T")
        Tarih = NULA(TBL, 0, "a_tarih")

        Label65.Text = NULA(XGrid1, XGrid1.CurrentCell.RowIndex, "skod")
        Label66.Text = NULA(XGrid1, XGrid1.CurrentCell.RowIndex, "sadi")
        Label67.Text = Elde
        Label68.Text = Sipde
        Label69.Text = Alinacak
        ' Label70 shows on hand plus the a_tur 34 total minus the a_tur 33 total. For example, 10
        ' on hand, 5 and 3 gives 12.
        Label70.Text = Elde + Sipde - Alinacak
        Label71.Text = Tarih

    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        Call SIP_Sat_Detay()
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        GroupBox7.Visible = False
    End Sub
    Private Sub KDVT_OR_LostFocus(sender As Object, e As EventArgs) Handles KDVT_OR.LostFocus
        ' Leaving the field recalculates the totals, so an edited rate takes effect without any
        ' further step.
        Call T_TOPLAM_HESAPLA()
    End Sub

    Private Sub KDVT_OR_KeyPress(sender As Object, e As KeyPressEventArgs) Handles KDVT_OR.KeyPress
        ' Enter is swallowed and moves focus to B_KDVT1. Every key, Enter included, is then
        ' checked by filtre_s for KDVT_OR and dropped if it is rejected.
        If e.KeyChar = ChrW(Keys.Enter) Then : e.Handled = True : B_KDVT1.Focus() : End If
        If Not filtre_s(KDVT_OR, e.KeyChar) Then e.Handled = True
    End Sub
    Private Sub KdvTefkifatıToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KdvTefkifatıToolStripMenuItem.Click
        ' The panel is opened only when FTUR.Tag is 33. For any other value the menu item does
        ' nothing.
        If Val(Me.FTUR.Tag) = 33 Then GBKDVT.Visible = True
    End Sub

    Private Sub B_KDVT1_Click(sender As Object, e As EventArgs) Handles B_KDVT1.Click
        GBKDVT.Visible = False
    End Sub

    Private Sub Teklif_Bul_Aktar()
        ' The dialog needs the document's K_ID, so an unsaved document is saved through Button7
        ' first. If KKON still shows the new-record text afterwards, the link is refused.
        If KKON.Text = X_YENI_KAYIT Then
            Button7.PerformClick()
            If KKON.Text = X_YENI_KAYIT Then
                MKUTU("Belge Kaydedilmeden Teklif Bağlanamaz", "T", "Uyarı")
                Exit Sub
            End If

        End If


        Dim F As New TeklifBagla()

        F.SubeTxt.Text = Val(CB_IS_SUBE.SelectedValue)

        F.A_BELGENO.Text = Me.TextBox8.Text
        F.A_CARIADI.Text = Me.Label27.Text

        F.A_ISLEMNO.Text = Me.TextBox7.Text
        F.TUR.Text = Val(Me.FTUR.Tag)

        F.TextBox5.Text = Me.TextBox5.Text
        F.TextBox19.Text = Me.TextBox19.Text
        F.TextBox19.Tag = Me.TextBox19.Tag
        ' The Tag of TextBox12, the same value the file import writes as a_ambar_id, is passed as
        ' the dialog's TextBox12 text.
        F.TextBox12.Text = Me.TextBox12.Tag
        F.F_ID.Text = Me.K_ID.Text
        F.ShowDialog()
        F.Dispose()

        ' Lines are reloaded after the modal dialog closes, so any lines it added appear in the
        ' grid.
        stok_fisi(Val(Me.FTUR.Tag), Val(Me.K_ID.Text))

    End Sub


    Private Sub TextBox7_TextChanged(sender As Object, e As EventArgs) Handles TextBox7.TextChanged

    End Sub

    Private Sub TextBox19_TextChanged(sender As Object, e As EventArgs) Handles TextBox19.TextChanged

    End Sub

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged

    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged

    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        GRP_DOku.Visible = False
    End Sub



    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        Dim X_KLSR As String
        Dim D_OKU As New OpenFileDialog

        Dim D_DIZI As String = ""
        Dim D_SATIR1() As String
        Dim D_SATIR2() As String
        Dim D_A As New List(Of String)

        Dim A As Long = 0
        Dim i As Long = 0
        Dim ayrac As Integer = 0


        Dim X_ERR_A As String = ""
        Dim X_ADET As Double = 0
        Dim X_BULUNDU As String = ""
        Dim X_RUTBAR As String = ""
        Dim X_TUTAR As Double = 0

        Dim SSS As Long = 0
        Dim X_FIYAT As Double = 0
        Dim ms_b As String = ""
        Dim dorb As String = ""
        Dim SQL As String = ""
        Dim tb_1 As New DataTable
        Dim b_fiyati As String
        Dim Sk_brmfiy As Double = 0
        Dim Sk_brmcar As Double = 0
        Dim Sk_dorb As String = ""
        Dim x_1brm As Double = 0
        Dim x_EK_brm As Double = 0

        GRP_DOku.Visible = False
        ' Nothing is imported while BFis_Kaydet shows XL_ONAYIPTAL.
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then Exit Sub
        If KKON.Text = X_YENI_KAYIT Then

            ' Inserted lines need the document's K_ID, so the same save-then-recheck step as the
            ' quote link is used.
            Button7.PerformClick()
            If KKON.Text = X_YENI_KAYIT Then
                SORU("Uyarı", "Belge henüz kaydedilmemiş")
                Exit Sub
            End If

        End If


        ' This is paired with FARE(Me, 0) after the loop, so that call runs whether or not a file
        ' was chosen.
        FARE(Me, 1)
        ' The open dialog can change the current directory. It is put back afterwards because
        ' ERRBAR.TXT is later written relative to it.
        X_KLSR = CurDir()

        D_OKU.Filter = "Text Dosyaları (*.txt)|*.txt|Tüm Dosyalar (*.*)|*.*"
        D_OKU.FilterIndex = 1
        ' If the dialog is cancelled, D_DIZI stays empty and the loop is skipped. The message,
        ' reload, grid refresh and belge_kaydet still run.
        If D_OKU.ShowDialog() = Windows.Forms.DialogResult.OK Then
            D_DIZI = D_OKU.FileName.ToString
        End If
        ChDir(X_KLSR)

        ' The separator is a character code: 32 for space, 9 for tab, 44 for comma. Later checks
        ' override earlier ones.
        If Me.RadioButton6.Checked = True Then

            ayrac = 32

        End If

        If Me.RadioButton5.Checked = True Then

            ayrac = 9

        End If

        If Me.RadioButton4.Checked = True Then

            ayrac = 44

        End If

        If D_DIZI <> "" Then

            ' The whole file is read at once using the system's default code page.
            D_SATIR1 = System.IO.File.ReadAllLines(D_DIZI, System.Text.Encoding.Default)

            For A = 0 To UBound(D_SATIR1)

                ' The first field is the barcode and the second is the quantity, and any further
                ' fields are ignored. Val stops at the first character it cannot parse and reads
                ' only '.' as the decimal point, so "12.5" gives 12.5, "3,5" gives 3 and "abc"
                ' gives 0.
                D_SATIR2 = D_SATIR1(A).Split(Chr(ayrac))
                ' Lines without a separator have no quantity and are skipped.
                If D_SATIR2.Length < 2 Then GoTo ZZ
                X_ERR_A = Trim(D_SATIR2(0))  'BARKOD
                X_TUTAR = Val(Trim(D_SATIR2(1)))  'SATIR MIKTAR

                X_BULUNDU = X_ERR_A

                ' An unknown code is listed as it stands. When the lookup succeeds, ST_KART.SKART
                ' holds the matched card for every step below.
                If Not ST_KART.BUL(X_BULUNDU) Then

                    D_A.Add(X_BULUNDU)

                Else

                    ' Cards whose S43_a_reftip is "A" are listed with an "Ana" note and skipped.
                    If ST_KART.SKART.S43_a_reftip = "A" Then
                        D_A.Add(X_BULUNDU + " --> Ana ")
                        GoTo ZZ
                    End If

                    b_fiyati = "null"

                    ' For PAKET cards, the first uagacmas row with a null a_bastar is read for
                    ' this card id. An a_pakettur of 1 lists the card and skips it, and 0 sets
                    ' a_reftur to 'SPK'. With no row or any other value, a_reftur is inserted as
                    ' SQL null.
                    If ST_KART.SKART.S14_tur = "PAKET" Then

                        Dim tip As DataTable

                        tip = New DataTable
                        tip = eyazdll4.SQL_TABLO("select top 1 a_pakettur from " + eyazdll4.KUL.tper + "uagacmas where a_bastar is null and a_cari_id=" + ST_KART.SKART.S00_id.ToString)

                        If tip.Rows.Count = 1 Then
                            If CInt(tip.Rows(0)(0)) = 1 Then
                                D_A.Add(X_BULUNDU + " --> Dinamik Paket ")
                                GoTo ZZ
                            Else
                                If CInt(tip.Rows(0)(0)) = 0 Then
                                    b_fiyati = "'SPK'"
                                End If
                            End If
                        End If

                    End If

                    X_BULUNDU = ST_KART.SKART.S01_kod
                    SQL = ""
                    SQL = "SELECT a_id, a_sira, a_stok_id,  a_mik, a_brmfiy"
                    SQL = SQL & " FROM " & KUL.tper & "sipdet"
                    SQL = SQL & " WHERE (a_tur= " & Me.FTUR.Tag & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_stok_id = " & Val(ST_KART.SKART.S00_id) & ")"

                    tb_1 = SQL_TABLO(SQL)
                    ' If the document already has a line for this stock, the file quantity
                    ' overwrites it rather than adding to it. a_tutar is recomputed from the
                    ' stored unit price, so 2.5 and 4 give 10. A barcode repeated in the file
                    ' therefore keeps only its last quantity.
                    If NULN(tb_1, 0, "a_stok_id") = Val(ST_KART.SKART.S00_id) Then

                        SQL = ""
                        SQL = "Update " & KUL.tper & "sipdet"
                        SQL = SQL & " SET "
                        SQL = SQL & " a_mik  = " & X_TUTAR & ", "
                        SQL = SQL & " a_tutar   = a_brmfiy * " & X_TUTAR & " "
                        SQL = SQL & " WHERE (a_tur= " & Me.FTUR.Tag & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_sira = " & NULN(tb_1, 0, "a_sira") & ")"
                        SQL_KOS(SQL)

                    Else

                        ' New lines are priced through X_Fiyat_Bilgi. FTUR.Tag 33 selects "SAT"
                        ' and 34 selects "AL", and the price list, customer, branch, date and card
                        ' are passed as filters.
                        Dim X_FIYAT_SINIF As New X_Fiyat_Bilgi

                        If Val(Me.FTUR.Tag) = 33 Then
                            X_FIYAT_SINIF.Fil_AL_SAT = "SAT"
                            X_FIYAT_SINIF.Fil_Tur = 33
                        End If

                        If Val(Me.FTUR.Tag) = 34 Then
                            X_FIYAT_SINIF.Fil_AL_SAT = "AL"
                            X_FIYAT_SINIF.Fil_Tur = 34
                        End If

                        X_FIYAT_SINIF.Fil_F_List_Id = Val(Me.L_FLISTE.Tag)
                        X_FIYAT_SINIF.Fil_Cari_Id = Val(Me.TextBox19.Tag)
                        X_FIYAT_SINIF.Fil_Cari_Kod = Me.TextBox19.Text
                        X_FIYAT_SINIF.Fil_Sube_Id = Val(Me.CB_IS_SUBE.SelectedValue)
                        X_FIYAT_SINIF.Fil_Isl_Tarih = Me.TextBox5.Text
                        X_FIYAT_SINIF.Fil_STB = ST_KART
                        X_FIYAT_SINIF.X_Fiyat_Getir()

                        X_FIYAT = X_FIYAT_SINIF.RET_Fiyat


                        ' S99_Nerede_Buldun tells which field the barcode matched. For the first
                        ' or second unit, the price is scaled by that unit's factor, so base price
                        ' 2 with factor 12 stores 24 both as a_brmfiy and as a_sbrmfiy.
                        Select Case ST_KART.SKART.S99_Nerede_Buldun
                            Case "a_1brmbar"

                                X_FIYAT *= ST_KART.SKART.S25_a_1brmcar
                                dorb = ST_KART.SKART.S24_a_1birim
                                Sk_brmfiy = X_FIYAT
                                Sk_brmcar = ST_KART.SKART.S25_a_1brmcar

                            Case "a_2brmbar"

                                X_FIYAT *= ST_KART.SKART.S30_a_2brmcar
                                dorb = ST_KART.SKART.S29_a_2birim
                                Sk_brmfiy = X_FIYAT
                                Sk_brmcar = ST_KART.SKART.S30_a_2brmcar

                            Case "a_lotadi"

                                ' For a lot match, a_brmfiy is the extra unit's price divided by
                                ' its factor, so 30 and 6 give 5, while a_sbrmfiy keeps 30 and
                                ' a_sbrmcrp keeps 6.
                                X_FIYAT = ST_KART.SKART.S47_a_EK_brmfiy / ST_KART.SKART.S45_a_EK_brmcar
                                dorb = ST_KART.SKART.S44_a_EK_birim
                                Sk_brmfiy = ST_KART.SKART.S47_a_EK_brmfiy
                                Sk_brmcar = ST_KART.SKART.S45_a_EK_brmcar

                            Case Else

                                ' A match on the base barcode keeps the looked-up price with a
                                ' factor of 1.
                                dorb = ST_KART.SKART.S03_birim
                                Sk_brmfiy = X_FIYAT
                                Sk_brmcar = 1
                        End Select


                        SQL = ""
                        SQL = "SELECT MAX(a_sira) AS EBID"
                        SQL = SQL & " FROM " & KUL.tper & "sipdet"
                        SQL = SQL & " WHERE (a_tur = " & Val(Me.FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"

                        tb_1 = SQL_TABLO(SQL, "Y")

                        SSS = NULN(tb_1, 0, "EBID") + 1

                        SQL = ""
                        SQL = "INSERT INTO " & KUL.tper & "sipdet"
                        SQL = SQL & " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_ack, a_bloke, a_kesin, "
                        SQL = SQL & "  a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy,a_reftur,a_sube_id)"

                        SQL = SQL & " Select "
                        SQL = SQL & " " & Val(Me.FTUR.Tag) & " as a_tur,"
                        SQL = SQL & " " & Val(Me.K_ID.Text) & " as a_id,"
                        SQL = SQL & " " & SSS & " as a_sira,"
                        SQL = SQL & " " & SSS & " as a_sirano,"
                        SQL = SQL & " N'" & Replace(TTAR.TR2UK(Me.TextBox5.Text), "'", "''") & "' as a_tarih,"
                        SQL = SQL & " " & Val(Me.TextBox19.Tag) & " as a_cari_id,"
                        SQL = SQL & " " & ST_KART.SKART.S00_id & " as a_stok_id,"
                        SQL = SQL & " " & Val(Me.TextBox12.Tag) & " as a_ambar_id,"
                        ' The file quantity goes into both a_mik and a_sbrmmik. The VAT rate comes
                        ' from the card's S07_alkdvor.
                        SQL = SQL & " " & X_TUTAR & " as a_mik,"
                        SQL = SQL & " " & X_FIYAT & " as a_brmfiy,"
                        SQL = SQL & " " & ST_KART.SKART.S07_alkdvor & " as a_kdv,"
                        SQL = SQL & " N'" & Replace(ST_KART.SKART.S02_adi, "'", "''") & "' as a_ack,"
                        SQL = SQL & " 0 as a_bloke,"
                        SQL = SQL & " 0 as a_kesin, "

                        SQL = SQL & " N'" & Replace(dorb, "'", "''") & "' as a_sbrm,"
                        SQL = SQL & " " & Sk_brmcar & " as a_sbrmcrp,"

                        SQL = SQL & " " & X_TUTAR & " as a_sbrmmik,"
                        SQL = SQL & " " & Sk_brmfiy & " as a_sbrmfiy,"
                        ' b_fiyati is inserted unquoted, so it is either the null keyword or the
                        ' quoted literal 'SPK'.
                        SQL = SQL & " " & b_fiyati & " as a_reftur,"
                        ' A branch value of 0 is stored as NULL rather than as 0.
                        If Val(CB_IS_SUBE.SelectedValue) <> 0 Then
                            SQL = SQL & " " & Val(CB_IS_SUBE.SelectedValue) & " aS a_sube_id"
                        Else
                            SQL = SQL & " NULL aS a_sube_id"
                        End If
                        If SQL_KOS(SQL) Then
                            ' paket_stok receives the new line number, and is called only for
                            ' 'SPK' lines whose insert SQL_KOS reported as successful.
                            If b_fiyati = "'SPK'" Then
                                paket_stok(SSS, False)
                            End If
                        End If
                    End If

                End If
ZZ:
            Next

        End If
        FARE(Me, 0)
        Dim tx As String = ""

        ' The completion message appears only when no code was listed. Otherwise the user is asked
        ' whether to view the list.
        If D_A.Count > 0 Then

            If MKUTU("Bulunamayan Bardodların Listesini Görmek İstermisiniz?", "EH") = XL_Evet Then

                tx = ""

                For A = 0 To D_A.Count - 1
                    tx = tx & D_A(A) & vbCrLf
                Next

                ' The list holds missing barcodes and skipped ones. It is written relative to the
                ' current directory, and Notepad is given the full path of that same file.
                File.WriteAllText("ERRBAR.TXT", tx)
                Shell("NOTEPAD.EXE " & Chr(34) & Path.GetFullPath("ERRBAR.TXT") & Chr(34), AppWinStyle.NormalFocus)
            End If


        Else

            MKUTU("Dışarıdan Dosya Okuma İşlemi Tamamlandı.", "T", "Bilgi")

        End If


        ' The lines must be reloaded before each grid row is refreshed through T_kalem_guncelle.
        ' Then belge_kaydet(0) saves the document with the imported lines.
        stok_fisi(Me.FTUR.Tag, Me.K_ID.Text)

        For A = 0 To Me.XGrid1.RowCount - 1
            T_kalem_guncelle(A)
        Next

        belge_kaydet(0)

    End Sub


    Private Sub SimpleButton6_Click(sender As Object, e As EventArgs) Handles SimpleButton6.Click
        Me.Grp_Barkod.Visible = False
    End Sub

    Private Sub Grp_Barkod_Enter(sender As Object, e As EventArgs) Handles Grp_Barkod.Enter

    End Sub

    Private Sub TxtBarkod_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtBarkod.KeyDown

    End Sub

End Class
