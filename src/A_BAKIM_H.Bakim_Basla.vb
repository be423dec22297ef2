' Runs database maintenance from a form. B_KAYIT starts Bakim_Basla on a worker thread held in
' IS_PARCASI1, and Bakim_Basla calls, in a fixed order, each maintenance routine whose check box
' is ticked, writing its progress to TLOG. SiparisBaglantilari is one of those routines: it
' recomputes each order line's closed quantity from the slip lines linked to it. The standalone
' buttons do other jobs. Button2 builds a pair of opening slips from the stock card totals, and
' Button4 recreates a stored procedure that recomputes those totals from the stock movement lines.
' The worker changes controls through the N_ helpers, while TextBox1 and pb1 carry the results and
' progress of the order step.
Option Explicit On
Option Infer Off

Imports eyaz.eyazdll4
Imports eyaz.modEnum
Imports System.Security.Cryptography
Imports SCI.ELisansExtensions
Imports MySql.Data.MySqlClient
Imports eyaz.My.Resources
Partial Public Class A_BAKIM_H
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one outgoing and one incoming opening slip from the current stock cards. Each slip
    ''' first gets a header row in stkhmas, then one stkhdet line for each stock card with a
    ''' positive quantity. For example, card A has a_giren 10 and a_cikan 0, and card B has a_giren
    ''' 4 and a_cikan 3. The outgoing slip gets one line (sira 1, B, 3). The incoming slip gets two
    ''' lines (sira 1, A, 10) and (sira 2, B, 4). Nothing here checks for existing opening slips, so
    ''' running it twice adds the same quantities again.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim TBLSM As New DataTable
        Dim SQL As String
        Dim MAX_FISNUM As Long
        Dim MAX_FISNUM2 As Long
        Dim A_SIRA As Long

        ' Only a "no" answer stops the run. Continuing when opening slips already exist duplicates
        ' them, as the message warns.
        If SORU("Uyarı", "Dikkat bu işlem Stok Kayıtlarındaki miktar kadar Devir Fişi oluşturacaktır. Eğer Devir fişi var ise miktarlar ikiye katlanabilir. ", "HE") = XL_Hayir Then Exit Sub
        FARE(Me, 1)
        ' The number is taken before the header is written. The same value becomes the header's
        ' a_id, a_kod and a_bno, and the a_id of every outgoing line, which ties the lines to this
        ' header.
        MAX_FISNUM = TSAY.MAX_FIS_SC(5, 1)

        'Stok devir çıkış fişi oluştur
        SQL = ""
        SQL = "INSERT INTO " & KUL.tper & "stkhmas"
        ' INSERT ... SELECT with literal columns and no FROM inserts exactly one header row. The
        ' movement type 5 and direction 'C' must match the values used for the detail lines below.
        SQL = SQL & " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
        SQL = SQL & " Select "
        SQL = SQL & " 'C' as a_gc,"
        SQL = SQL & " " & 5 & " as a_tur,"
        SQL = SQL & " " & MAX_FISNUM & " as a_id,"
        SQL = SQL & " N'" & MAX_FISNUM & "' as a_kod,"
        SQL = SQL & " N'" & MAX_FISNUM & "' as a_bno,"
        SQL = SQL & " N'Devir Çıkış Fişi' as a_ack,"
        SQL = SQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_tarih,"
        SQL = SQL & " '' as a_cari_id,"
        SQL = SQL & " " & KUL.ID_DEPO & " as a_ambar_id,"
        SQL = SQL & " 0 as a_isktop,"
        SQL = SQL & " 0 as a_kdvtop,"
        SQL = SQL & " 0 as a_tuttop,"
        SQL = SQL & " " & KUL.KOD & " as a_cuser,"
        SQL = SQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        SQL = SQL & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
        SQL = SQL & " " & KUL.KOD & " as a_muser,"
        SQL = SQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        SQL = SQL & " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
        SQL = SQL & " 0 as a_bloke,"
        SQL = SQL & " 0 as a_kesin;"
        SQL_KOS(SQL)

        'Stok devir Giriş fişi oluştur
        MAX_FISNUM2 = TSAY.MAX_FIS_SG(9, 1)
        SQL = ""
        ' The incoming header uses a separate number source, type 9 and direction 'G'. Its lines
        ' below are written with MAX_FISNUM2 and the same type, so they attach to this header and
        ' not the outgoing one.
        SQL = "INSERT INTO " & KUL.tper & "stkhmas"
        SQL = SQL & " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
        SQL = SQL & " Select "
        SQL = SQL & " 'G' as a_gc,"
        SQL = SQL & " " & 9 & " as a_tur,"
        SQL = SQL & " " & MAX_FISNUM2 & " as a_id,"
        SQL = SQL & " N'" & MAX_FISNUM2 & "' as a_kod,"
        SQL = SQL & " N'" & MAX_FISNUM2 & "' as a_bno,"
        SQL = SQL & " N'Devir Giriş Fişi' as a_ack,"
        SQL = SQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_tarih,"
        SQL = SQL & " '' as a_cari_id,"
        SQL = SQL & " " & KUL.ID_DEPO & " as a_ambar_id,"
        SQL = SQL & " 0 as a_isktop,"
        SQL = SQL & " 0 as a_kdvtop,"
        SQL = SQL & " 0 as a_tuttop,"
        SQL = SQL & " " & KUL.KOD & " as a_cuser,"
        SQL = SQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        SQL = SQL & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
        SQL = SQL & " " & KUL.KOD & " as a_muser,"
        SQL = SQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        SQL = SQL & " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
        SQL = SQL & " 0 as a_bloke,"
        SQL = SQL & " 0 as a_kesin;"
        SQL_KOS(SQL)

        SQL = ""
        ' Reads every stock card in a_id order, so the line numbers on both slips follow stock id
        ' order.
        SQL = "SELECT a_id, a_kod, a_adi, a_giren, a_cikan, a_kalan"
        SQL = SQL & " FROM " & KUL.tfrm & "stok"
        SQL = SQL & " ORDER BY a_id"
        TBLSM = SQL_TABLO(SQL)
        A_SIRA = 1
        ' Each slip needs its own counter because a stock card may add a line to one slip, both,
        ' or neither. Each counter starts at 1 and advances only when a line is written to its own
        ' slip.
        Dim A_SIRA2 As Long = 1
        For I As Long = 0 To TBLSM.Rows.Count - 1

            ' Zero or negative outgoing totals write no line and do not use up a sequence number.
            If NULD(TBLSM, I, "a_cikan") > 0 Then
                SQL = ""
                SQL = "INSERT INTO " & KUL.tper & "stkhdet"
                SQL = SQL & " (a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin) "
                SQL = SQL & " Select "
                SQL = SQL & " 'C' as a_gc,"
                SQL = SQL & " " & 5 & " as a_tur,"
                SQL = SQL & " " & MAX_FISNUM & " as a_id,"
                SQL = SQL & " " & A_SIRA & " as a_sira,"
                SQL = SQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_tarih,"
                SQL = SQL & " 0 as a_cari_id,"
                SQL = SQL & " " & NULN(TBLSM, I, "a_id") & " as a_stok_id,"
                SQL = SQL & " " & KUL.ID_DEPO & " as a_ambar_id,"
                ' The card's whole outgoing total becomes a single line quantity. Prices, tax,
                ' discount and amount are all written as 0.
                SQL = SQL & " " & NULD(TBLSM, I, "a_cikan") & " as a_mik,"
                SQL = SQL & " 0 as a_brmfiy,"
                SQL = SQL & " 0 as a_kdv,"
                SQL = SQL & " 0 as a_kdvtut,"
                SQL = SQL & " 0 as a_isk,"
                SQL = SQL & " 0 as a_isktut,"
                SQL = SQL & " 0 as a_tutar,"
                SQL = SQL & " 'Devir Çıkışı' as a_ack,"
                SQL = SQL & " 0 as a_bloke,"
                SQL = SQL & " 0 as a_kesin;"
                SQL_KOS(SQL, False)
                A_SIRA = A_SIRA + 1
            End If

            ' This test is independent of the one above. A card with both totals positive appears
            ' on both slips, each time under that slip's own sequence number.
            If NULD(TBLSM, I, "a_giren") > 0 Then
                SQL = ""
                SQL = "INSERT INTO " & KUL.tper & "stkhdet"
                SQL = SQL & " (a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin) "
                SQL = SQL & " Select "
                SQL = SQL & " 'G' as a_gc,"
                SQL = SQL & " " & 9 & " as a_tur,"
                SQL = SQL & " " & MAX_FISNUM2 & " as a_id,"
                SQL = SQL & " " & A_SIRA2 & " as a_sira,"
                SQL = SQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_tarih,"
                SQL = SQL & " 0 as a_cari_id,"
                SQL = SQL & " " & NULN(TBLSM, I, "a_id") & " as a_stok_id,"
                SQL = SQL & " " & KUL.ID_DEPO & " as a_ambar_id,"
                SQL = SQL & " " & NULD(TBLSM, I, "a_giren") & " as a_mik,"
                SQL = SQL & " 0 as a_brmfiy,"
                SQL = SQL & " 0 as a_kdv,"
                SQL = SQL & " 0 as a_kdvtut,"
                SQL = SQL & " 0 as a_isk,"
                SQL = SQL & " 0 as a_isktut,"
                SQL = SQL & " 0 as a_tutar,"
                SQL = SQL & " 'Devir Girişi' as a_ack,"
                SQL = SQL & " 0 as a_bloke,"
                SQL = SQL & " 0 as a_kesin;"
                SQL_KOS(SQL, False)
                A_SIRA2 = A_SIRA2 + 1
            End If

        Next I

        FARE(Me, 0)
    End Sub

    ''' <summary>
    ''' Starts the maintenance run. Any confirmation is asked here, on the UI thread, before the
    ''' worker exists, so a "no" answer cancels the whole run.
    ''' </summary>
    Public Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        ' A click while the worker is still running starts nothing.
        If IS_PARCASI1 IsNot Nothing AndAlso IS_PARCASI1.IsAlive Then Exit Sub
        ' Clears the log and the result box, so they show only this run's messages.
        TLOG.Text = ""
        TextBox1.Text = ""
        ' The confirmation is asked only when the serial/lot check is ticked, because that step
        ' deletes the records it finds broken.
        If CheckBox27.Checked = True Then
            If MKUTU("Seri Lot Bağlantıları Kontrol Servisi bağlantıları hasarlı olan kayıtları silecektir." & vbCrLf & " Önceden yedek almanız önerilir. " & vbCrLf & "Devam edilsin mi ?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        End If

        ' Bakim_Basla runs on a new thread, so the form stays responsive. The groups are disabled
        ' only once the worker starts.
        IS_PARCASI1 = New System.Threading.Thread(AddressOf Bakim_Basla)
        IS_PARCASI1.Start()

    End Sub

    ''' <summary>
    ''' Runs on the worker thread and reads each check box in turn. Every ticked step runs to
    ''' completion before the next box is tested, so the steps always run in the order written here,
    ''' whatever order the user ticked them in.
    ''' </summary>
    Public Sub Bakim_Basla()
        ' Disables both option groups and shows PictureBox3 for the length of the run. They are
        ' restored only at the end, after the last ticked step returns.
        N_Enabled(GroupBox1, False)
        N_Enabled(GroupBox2, False)
        N_Visibled(PictureBox3, True)

        Dim SQL As String

        FARE(Me, 1)

        ' CheckBox9 is a combined option. It takes a backup, runs stok_fis_kontrol, then ticks
        ' CheckBox1 to CheckBox8 before their tests further down are reached, so all eight
        ' recalculation steps also run in this pass.
        If CheckBox9.Checked = True Then
            ' The previous backup file is removed first, and a failed delete is ignored.
            If VAR_MI("C:\BYEDEK.EYAZ") = True Then
                Try : Kill("C:\BYEDEK.EYAZ") : Catch ex As Exception : End Try
            End If
            SQL = ""
            ' BACKUP DATABASE is SQL Server syntax. The path is resolved on the database server,
            ' not on the client running this form.
            SQL = "BACKUP DATABASE eyaz To DISK = N'C:\BYEDEK.EYAZ'"
            If SQL_KOS(SQL, True) = False Then
            End If
            ' The message is written before stok_fis_kontrol runs, so it shows while the check is
            ' still working.
            N_Text(TLOG, "Kart/Fiş Bağlantıları kontrol edildi")
            stok_fis_kontrol()
            N_Checked(CheckBox1, True)
            N_Checked(CheckBox2, True)
            N_Checked(CheckBox3, True)
            N_Checked(CheckBox4, True)
            N_Checked(CheckBox5, True)
            N_Checked(CheckBox6, True)
            N_Checked(CheckBox7, True)
            N_Checked(CheckBox8, True)
        End If

        If CheckBox1.Checked = True Then
            N_Text(TLOG, "Cari kart toplamları hesaplanıyor. Lütfen bekleyiniz.")
            'BORC ALACAK TOPLAMLARI IMIZ GÜNCELLENIYOR
            cari_hesapla()
        End If

        If CheckBox2.Checked = True Then
            N_Text(TLOG, "Stok miktar toplamları hesaplanıyor. Lütfen bekleyiniz.")
            stok_hesapla()
        End If

        If CheckBox3.Checked = True Then
            N_Text(TLOG, "Banka kart toplamları hesaplanıyor. Lütfen bekleyiniz.")
            banka_hesapla()
        End If

        If CheckBox4.Checked = True Then
            N_Text(TLOG, "Kasa kart toplamları hesaplanıyor. Lütfen bekleyiniz.")
            kasa_hesapla()
        End If

        If CheckBox5.Checked = True Then
            N_Text(TLOG, "Muhasebe kart toplamları hesaplanıyor. Lütfen bekleyiniz.")
            muhasebe_hesapla()
        End If

        If CheckBox6.Checked = True Then
            N_Text(TLOG, "Çek/Senet Bordro toplamları hesaplanıyor. Lütfen bekleyiniz.")
            ceksen_hesapla()
        End If

        If CheckBox7.Checked = True Then
            ' As with the line above, the log text is set before the counter rebuild starts, not
            ' after it finishes.
            N_Text(TLOG, "Kart bilgileri otomatik sayaçları yenilendi.")
            kart_id_yenile()
        End If

        If CheckBox8.Checked = True Then
            N_Text(TLOG, "İşlem bilgileri otomatik sayaçları yenilendi.")
            islem_id_yenile()
        End If

        ' Calls GENEL_tbl_fatklm on a new sinifdb, then deletes every row from tbl_fatklm. That
        ' table name has no KUL prefix, unlike the other tables in this form. The log line appears
        ' only when the delete reports success.
        If CheckBox10.Checked = True Then
            Dim dkart As New sinifdb
            If dkart.GENEL_tbl_fatklm() = True Then

            End If
            'Tampon tablolar Temizleniyor.
            If SQL_KOS("DELETE FROM tbl_fatklm", False) = True Then N_Text(TLOG, "Tampon tablolar temizlendi.")
        End If

        If CheckBox11.Checked = True Then
            N_Text(TLOG, "Fatura Cari Bağlantıları Kontrol Ediliyor. Lütfen bekleyiniz.")
            fatura_cari_bag()
        End If

        If CheckBox12.Checked = True Then
            N_Text(TLOG, "Çek Senet Durumları Atanıyor. Lütfen bekleyiniz.")
            CS_DURUM()
        End If

        If CheckBox13.Checked = True Then
            N_Text(TLOG, "SQL Db indexleri oluşturuluyor.")
            Index_Olustur()
        End If

        ' Steps with no N_Text call here leave the previous step's message in TLOG while they run.
        If CheckBox14.Checked = True Then
            TEVKIAT_GUNCELLE()
        End If

        If CheckBox15.Checked = True Then
            GRUP_GUNCELLE()
        End If

        If CheckBox16.Checked = True Then
            MARKAMODEL_GUNCELLE()
        End If

        If CheckBox17.Checked = True Then
            Fat_Irs_Baglanti()
        End If


        If CheckBox18.Checked = True Then
            Fat_Vade_Tarihi()
        End If


        If CheckBox19.Checked = True Then
            Stok_GC_FisKontrol()
        End If


        If CheckBox19xx.Checked = True Then
            Cari_GRP_Guncelle()
        End If

        If CheckBox20.Checked = True Then
            Cari_TUR_Guncelle()
        End If

        If CheckBox21.Checked = True Then
            Uretim_GC_FiyGun()
        End If

        If CheckBox22.Checked = True Then
            N_Text(TLOG, "Sipariş Bağlantıları Güncelleniyor.")
            SiparisBaglantilari()
        End If

        If CheckBox23.Checked = True Then
            Taksit_Evrak_Baglantiları()
        End If


        If CheckBox24.Checked = True Then
            Fatura_TahOde_Evrak_Baglantiları()
        End If

        If CheckBox25.Checked = True Then
            N_Text(TLOG, "Depo Transfer Bağlantıları İnceleniyor.")
            Depo_Transfer_Baglantilari()
        End If

        If CheckBox26.Checked = True Then
            N_Text(TLOG, "Muhasebe Hesap Planı Kontrolü Başlıyor. Lütfen bekleyiniz.")
            Muhasebe_Hesap_Plan_Kontrol()
        End If

        If CheckBox27.Checked = True Then
            N_Text(TLOG, "Seri Lot Bağlantıları Kontrol Ediliyor. Lütfen bekleyiniz.")
            Seri_Lot_Kontrol()
        End If

        ' Resets the cursor, re-enables both groups and hides PictureBox3 once every ticked step
        ' has returned.
        FARE(Me, 0)
        N_Enabled(GroupBox1, True)
        N_Enabled(GroupBox2, True)
        N_Visibled(PictureBox3, False)
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        CARI_HATA_BUL()

    End Sub

    ''' <summary>
    ''' Drops and recreates SP_Stok_Toplam_Hesapla. The table names are written into the procedure
    ''' text when this runs, so the procedure keeps using the KUL.tfrm and KUL.tper prefixes in
    ''' effect at that moment. The DROP is sent first so that CREATE PROCEDURE does not meet an
    ''' existing name. The CREATE must be the first statement of its own batch, which is why it goes
    ''' in a separate SQL_KOS call.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim SQL As String = ""
        SQL = "DROP PROCEDURE SP_Stok_Toplam_Hesapla"
        SQL_KOS(SQL)
        'STORED PROCEDURE OLUŞTUR
        SQL = ""
        SQL = SQL & " CREATE PROCEDURE SP_Stok_Toplam_Hesapla" & vbCrLf
        SQL = SQL & " AS" & vbCrLf
        SQL = SQL & " DECLARE @abc TABLE " & vbCrLf
        SQL = SQL & " (" & vbCrLf
        SQL = SQL & "    satno int, a_id int , a_kod nvarchar(50), a_adi nvarchar(100), a_giren float, a_cikan float , a_kalan float" & vbCrLf
        SQL = SQL & " )" & vbCrLf
        ' ROW_NUMBER numbers the stock cards 1..n with no gaps, so the @X loop visits each card
        ' once even when a_id values have gaps.
        SQL = SQL & " INSERT INTO @abc SELECT ROW_NUMBER() OVER(ORDER BY a_id) as satno, a_id, a_kod, a_adi, a_giren, a_cikan, a_kalan FROM " & KUL.tfrm & "stok " & vbCrLf
        SQL = SQL & " " & vbCrLf
        SQL = SQL & " DECLARE @X int " & vbCrLf
        SQL = SQL & " SET @X = 1" & vbCrLf
        SQL = SQL & " " & vbCrLf
        SQL = SQL & " DECLARE @STOK_ID INT" & vbCrLf
        SQL = SQL & " " & vbCrLf
        SQL = SQL & " declare @GIREN float" & vbCrLf
        SQL = SQL & " declare @CIKAN float" & vbCrLf
        SQL = SQL & " declare @KALAN float" & vbCrLf
        SQL = SQL & " " & vbCrLf
        SQL = SQL & " declare @maxkay float" & vbCrLf
        ' With an empty stock table, MAX returns NULL. "@X <= NULL" is then not true, so the loop
        ' body never runs and nothing is updated.
        SQL = SQL & " SELECT @maxkay = MAX(satno) FROM @abc" & vbCrLf
        SQL = SQL & " " & vbCrLf
        SQL = SQL & " " & vbCrLf
        SQL = SQL & " WHILE  @X <= @maxkay" & vbCrLf
        SQL = SQL & " BEGIN" & vbCrLf
        SQL = SQL & "   SELECT @STOK_ID = a_id FROM @abc WHERE satno = @X" & vbCrLf
        SQL = SQL & " " & vbCrLf
        ' The inner query is an aggregate without GROUP BY, so it always returns one row. @GIREN
        ' is therefore assigned on every pass, and ISNULL turns "no lines" into 0.
        SQL = SQL & "   SELECT @GIREN = Grs.G_TOP FROM (" & vbCrLf
        SQL = SQL & "             SELECT ISNULL(SUM(a_mik), 0) AS G_TOP" & vbCrLf
        SQL = SQL & "             FROM " & KUL.tper & "stkhdet" & vbCrLf
        ' Movement types 50 and 49 are left out of both sums. A stock with no matching lines gets
        ' 0 for that sum.
        SQL = SQL & "             WHERE a_tur <> 50 AND a_tur <> 49 AND a_gc = N'G' AND a_stok_id = @STOK_ID" & vbCrLf
        SQL = SQL & "                            ) AS Grs" & vbCrLf
        SQL = SQL & " " & vbCrLf
        SQL = SQL & "   SELECT @CIKAN = Cik.C_TOP FROM (" & vbCrLf
        SQL = SQL & "             SELECT ISNULL(SUM(a_mik), 0) AS C_TOP" & vbCrLf
        SQL = SQL & "             FROM " & KUL.tper & "stkhdet" & vbCrLf
        SQL = SQL & "             WHERE a_tur <> 50 AND a_tur <> 49 AND a_gc = N'C' AND a_stok_id = @STOK_ID" & vbCrLf
        SQL = SQL & "                            ) AS Cik" & vbCrLf
        SQL = SQL & " " & vbCrLf
        ' For example, stock 7 has G lines of 10 and 5 and a C line of 4. It gets a_giren 15,
        ' a_cikan 4 and a_kalan 11, all three written together by the update below.
        SQL = SQL & "   SET @KALAN = @GIREN - @CIKAN" & vbCrLf
        SQL = SQL & " " & vbCrLf
        SQL = SQL & " " & vbCrLf
        SQL = SQL & "    update " & KUL.tfrm & "stok " & vbCrLf
        SQL = SQL & "    SET a_kalan = @KALAN,a_giren = @GIREN, a_cikan = @CIKAN" & vbCrLf
        SQL = SQL & "    WHERE a_id = @STOK_ID" & vbCrLf
        SQL = SQL & "      " & vbCrLf
        ' Zeroes the totals before moving on to the next card.
        SQL = SQL & "    SET @KALAN = 0 " & vbCrLf
        SQL = SQL & "    SET @GIREN = 0 " & vbCrLf
        SQL = SQL & "    SET @CIKAN = 0 " & vbCrLf
        SQL = SQL & " " & vbCrLf
        SQL = SQL & " " & vbCrLf
        SQL = SQL & "    SET @X = @X + 1" & vbCrLf
        SQL = SQL & " " & vbCrLf
        SQL = SQL & " END" & vbCrLf

        SQL_KOS(SQL)
        ' The message appears whatever the two SQL_KOS calls returned.
        MsgBox("ok")
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click


    End Sub
    ''' <summary>
    ''' Recomputes a_kapamik for every line of every open order from the slip lines linked to it in
    ''' sipbag. For example, an order line is linked to two slip lines holding 6 and 4. It gets
    ''' a_kapamik 10. If one of those slip lines no longer exists, that link is deleted and the
    ''' order line gets 6. An order line with no links at all gets 0. Orders with a_kapat = 1 are
    ''' skipped, and their lines keep their current values.
    ''' </summary>
    Private Sub SiparisBaglantilari()
        Dim SQL As String
        Dim TBLSM As New DataTable
        Dim TBLSM_DET As New DataTable
        Dim TBLSM_BAG As New DataTable
        Dim TBLSM_SIP As New DataTable
        Dim ILK As Integer = 0
        Dim II As Integer = 0
        Dim III As Integer = 0
        Dim SIP_TOPLAM_MIK As Long
        Dim TOPLAM_SIP_SAY As Long = 0
        Dim TOPLAM_SIP_SAY2 As Long = 0
        Dim KAPAMIK As Double = 0
        SIP_TOPLAM_MIK = 0
        N_Value(pb1, 0)

        SQL = ""
        ' Treats a NULL a_kapat as open (0) before the open orders are read, so those orders are
        ' included below.
        SQL = "UPDATE " & KUL.tper & "sipmas "
        SQL = SQL & " SET "
        SQL = SQL & " a_kapat = 0 "
        SQL = SQL & " WHERE (a_kapat IS NULL)"

        SQL_KOS_2005(B_SQL, SQL, False)
        'AKTİF DÖNEM SİPARİŞ TABLOLARIMIZ ALINIYOR
        SQL = ""
        SQL = "SELECT  a_tur, a_id, a_kod, a_bno, a_kapat"
        SQL = SQL & " FROM " & KUL.tper & "sipmas"
        SQL = SQL & " WHERE (a_kapat <> 1) OR (a_kapat IS NULL)"
        TBLSM = SQL_TABLO(SQL, "DT", False, False, False)

        ' SIP_TOPLAM_MIK is the progress bar's maximum and TOPLAM_SIP_SAY the total shown in the
        ' log text. Only the first is capped, so the log still shows the true order count.
        SIP_TOPLAM_MIK = TBLSM.Rows.Count
        TOPLAM_SIP_SAY = TBLSM.Rows.Count
        If SIP_TOPLAM_MIK = 0 Then
            N_TextEkle(TextBox1, "Sipariş bilgisi bulunamadı")
        Else
            If SIP_TOPLAM_MIK > 32000 Then SIP_TOPLAM_MIK = 32000
            ' A failure to set the bar's range is ignored, and processing continues without a
            ' correct range.
            Try : N_MinMax(pb1, 0, CInt(SIP_TOPLAM_MIK)) : Catch ex As Exception : End Try
            TOPLAM_SIP_SAY2 = 0
            For ILK = 0 To TBLSM.Rows.Count - 1
                TOPLAM_SIP_SAY2 = TOPLAM_SIP_SAY2 + 1
                N_Text(TLOG, "Sipariş Bağlantıları Güncelleniyor " & TOPLAM_SIP_SAY2 & "/" & TOPLAM_SIP_SAY)

                SQL = ""
                SQL = "SELECT  a_tur, a_id, a_sira"
                SQL = SQL & " FROM " & KUL.tper & "sipdet"
                ' Loads the current order's lines by its type and id. The type, id and sequence of
                ' each line are the keys for the sipbag lookup.
                SQL = SQL & " WHERE a_tur=" & NULN(TBLSM, ILK, "a_tur") & " AND a_id=" & NULN(TBLSM, ILK, "a_id")
                TBLSM_DET = SQL_TABLO(SQL, "T", False, False, False)
                'BURADA TÜM FIŞ DETAYLARI GEZİLİYOR
                For II = 0 To TBLSM_DET.Rows.Count - 1
                    SQL = ""
                    SQL = "SELECT  a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira"
                    SQL = SQL & " FROM " & KUL.tper & "sipbag"
                    SQL = SQL & " WHERE a_siptur  =" & NULN(TBLSM_DET, II, "a_tur")
                    SQL = SQL & " AND   a_sipid   =" & NULN(TBLSM_DET, II, "a_id")
                    SQL = SQL & " AND   a_sipsira =" & NULN(TBLSM_DET, II, "a_sira")
                    TBLSM_BAG = SQL_TABLO(SQL, "T", False, False, False)
                    ' No link rows means nothing has closed this line, so its closed quantity is
                    ' reset to 0 rather than left at an old value.
                    If TBLSM_BAG.Rows.Count = 0 Then
                        'FİŞİ BULUNMADI DİREK KAPAMİK 0 YAPILIR.
                        SQL = ""
                        SQL = "UPDATE " & KUL.tper & "sipdet"
                        SQL = SQL & " SET"
                        SQL = SQL & " a_kapamik = 0"
                        SQL = SQL & " WHERE a_tur  =" & NULN(TBLSM_DET, II, "a_tur")
                        SQL = SQL & " AND   a_id   =" & NULN(TBLSM_DET, II, "a_id")
                        SQL = SQL & " AND   a_sira =" & NULN(TBLSM_DET, II, "a_sira")
                        SQL_KOS(SQL)
                    Else
                        'FİŞLER ICINDE GEZİLİYOR
                        For III = 0 To TBLSM_BAG.Rows.Count - 1
                            'SİPARİŞİ KAPATAN FİŞLERİN MİKTARLARI GETİRİLİYOR
                            SQL = ""
                            SQL = " SELECT a_mik"

                            ' The order type decides which slip detail table holds the linked
                            ' line: stkcdet for type 33 and stkgdet for type 34.
                            Select Case NULN(TBLSM_BAG, III, "a_siptur")
                                Case 33
                                    SQL = SQL & " FROM " & KUL.tper & "stkcdet"
                                Case 34
                                    SQL = SQL & " FROM " & KUL.tper & "stkgdet"
                            End Select
                            SQL = SQL & " WHERE a_tur  =" & NULN(TBLSM_BAG, III, "a_fistur")
                            SQL = SQL & " AND   a_id   =" & NULN(TBLSM_BAG, III, "a_fisid")
                            SQL = SQL & " AND   a_sira =" & NULN(TBLSM_BAG, III, "a_fissira")
                            TBLSM_SIP = SQL_TABLO(SQL, "DT4", False, False, False)
                            'KAPAMIK DEĞERLERİ TOPLANIYOR
                            If TBLSM_SIP.Rows.Count = 0 Then
                                'SİPARİŞİ KAPATAN FİŞTEKİ AKTARIM TEKRAR SİLİNİYOR
                                SQL = ""
                                ' The delete matches on the slip keys only. It removes every
                                ' sipbag row pointing at that missing slip line, including rows
                                ' for other orders.
                                SQL = "DELETE FROM " & KUL.tper & "sipbag"
                                SQL = SQL & " WHERE a_fistur  =" & NULN(TBLSM_BAG, III, "a_fistur")
                                SQL = SQL & " AND   a_fisid   =" & NULN(TBLSM_BAG, III, "a_fisid")
                                SQL = SQL & " AND   a_fissira =" & NULN(TBLSM_BAG, III, "a_fissira")
                                SQL_KOS(SQL)
                            Else
                                ' Only the first matching slip row's a_mik is added, even if the
                                ' lookup returned several rows.
                                KAPAMIK = KAPAMIK + NULD(TBLSM_SIP, 0, "a_mik")
                            End If
                        Next III
                        'SİPARİŞ DETAYINDAKİ KAPAMIK GÜNCELLENİYOR
                        SQL = ""
                        ' Written after all links are processed, so deleted links are already
                        ' excluded from the sum.
                        SQL = "UPDATE " & KUL.tper & "sipdet"
                        SQL = SQL & " SET"
                        SQL = SQL & " a_kapamik=" & KAPAMIK
                        SQL = SQL & " WHERE a_tur  =" & NULN(TBLSM_DET, II, "a_tur")
                        SQL = SQL & " AND   a_id   =" & NULN(TBLSM_DET, II, "a_id")
                        SQL = SQL & " AND   a_sira =" & NULN(TBLSM_DET, II, "a_sira")
                        SQL_KOS(SQL)
                        ' KAPAMIK is declared outside the loops, so it must be zeroed here.
                        ' Without this, the next order line would start from this line's total.
                        KAPAMIK = 0

                    End If
                Next II
                ' Advances the bar once per order, not per line. Once Value reaches 31999 it
                ' stops, staying inside the 32000 cap.
                If (pb1.Value + 1) < 32000 Then N_ValueEkle(pb1, 1)
            Next ILK
            N_TextEkle(TextBox1, "Sipraiş Bağlantıları Güncellendi.")
            ' After the completion message, the bar is returned to 0 for the next run.
            N_Value(pb1, 0)
        End If
    End Sub
End Class
