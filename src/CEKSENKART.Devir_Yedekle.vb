' Backs up selected carried-over cards to the backup database in KUL.Y_SQL. For each selected grid
' row whose a_devir is "E", it checks whether the backup already holds a card with that portfolio
' number. If not, it finds the carried-over masters linked to the card and copies each one from
' B_SQL with XCSBordro_Kopyala. Successful copies are counted and reported at the end.
Imports MySql.Data.MySqlClient

Imports EyazWorks
Imports eyaz.eyazdll4
Imports DevExpress.XtraEditors

Partial Public Class CEKSENKART
    Inherits System.Windows.Forms.Form

    Private Sub B_EXT_YEDEKLE_Click(sender As Object, e As EventArgs) Handles B_EXT_YEDEKLE.Click
        Dim sqlcumle = ""
        Dim sqltable As New DataTable
        Dim i As Long = 0, ii As Long = 0
        Dim zet_islem As Long = 0
        ' An empty Y_SQL means no backup target is set, so the handler warns and leaves before
        ' touching any row.
        If KUL.Y_SQL = "" Then
            SORU("Uyarı", "Bu şirket için yedekleme tanımlaması yapılmamış.", "T")
            TbTarih1.Focus()
            Exit Sub
        End If

        For i = 0 To XGrid1.RowCount - 1
            If XGrid1.Rows(i).Selected = True Then
            Else
                Continue For
            End If
            If XGrid1.X_NULA(i, "a_devir") <> "E" Then
                Continue For
            End If
            sqlcumle = ""
            sqlcumle = "SELECT    a_id, a_key, a_tur, a_grpid, a_cid, a_vadetar, a_tanzimtar, a_portno, a_ilsube, a_odyeri, a_serino, a_borclu, a_kefil1, a_kefil2, a_tutar, a_banka, a_sube, a_hesap, "
            sqlcumle &= " a_puladet, a_bankaid, a_did, a_dkur, a_dtut, a_vnosu, a_vdairesi, a_tcnosu, a_iban, a_durum, a_cuser, a_cdate, a_muser, a_mdate, a_refid, a_partah, a_devir,"
            sqlcumle &= " a_cirocari, a_tahtembanka, a_devdurum"
            sqlcumle &= " FROM " & KUL.yper & "cskart"
            ' The portfolio number is quoted with single quotes doubled, and the table name uses
            ' the yper prefix of the backup side.
            sqlcumle &= " WHERE (a_portno = N'" & Replace(XGrid1.X_NULA(i, "PNOSU"), "'", "''") & "')"
            sqltable = SQL_TABLO_2005(KUL.Y_SQL, sqlcumle, "T")
            '-- Bordro Başka Dönemde Varmı Kontrolü Burada Yapılıyor.

            If sqltable.Rows.Count <> 0 Then
                ' Any matching card in the backup skips this row entirely, so no master is copied
                ' for it.
                Continue For
            End If

            sqlcumle = "SELECT  DET.a_id, DET.a_masid, DET.a_kartid, MAS.a_devir"
            sqlcumle &= " FROM  "
            sqlcumle &= " " & KUL.tper & "csbdet AS DET INNER JOIN"
            sqlcumle &= " " & KUL.tper & "csbmas AS MAS ON DET.a_masid = MAS.a_id"
            ' The card id is spliced in as a number and only masters with a_devir 'E' qualify.
            sqlcumle &= " WHERE (MAS.a_devir = N'E') AND (DET.a_kartid = " & XGrid1.X_NULN(i, "a_id") & ")"
            sqlcumle &= " ORDER BY DET.a_masid"
            sqltable = SQL_TABLO_2005(B_SQL, sqlcumle, "T")

            For ii = 0 To sqltable.Rows.Count - 1
                Dim CSBORDRO As New transfer.XCSBordro_Kopyala()
                CSBORDRO.KB_SQL = eyaz.eyazdll4.B_SQL
                CSBORDRO.HB_SQL = eyaz.eyazdll4.KUL.Y_SQL
                ' Both connection strings are set before Init, and DEVIR is set after it.
                CSBORDRO.Init()
                CSBORDRO.DEVIR = "E"
                CSBORDRO.Kopyala_Bordro(eyaz.eyazdll4.NULN(sqltable, ii, "a_masid"))
                ' Only copies that report zet_Islem as true add to the total shown below.
                If CSBORDRO.zet_Islem = True Then
                    zet_islem += 1
                End If
            Next
        Next
        SORU("Bilgi", "Toplam " & zet_islem & " Adet Bordro Yedeklendi.", "T")
        TbTarih1.Focus()
    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Val gives 0 when KKON.Tag is not numeric.
        INFO_GORSER(KUL.tper + "cskart", "K2", 0, Val(KKON.Tag))
    End Sub
End Class
