' Deletes selected installment payments, together with the cash or bank voucher each one points
' to, and prints a plain-text installment statement for the customer. For each selected DG1 row,
' the delete handler looks up the voucher type and id in the takdetode payment row. It deletes
' that voucher through the matching voucher class, logs it, removes the payment row and adds up
' the removed amounts. It then lowers the parent installment's paid and remaining figures by that
' sum and reloads both grids. The print handler saves first, reloads, queries the latest
' collection, writes OUT.TXT through file number 1 and hands it to yaz.bat.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class TAKSIT_ODE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The WithEvents declaration is what lets the Handles clause on Button5_Click attach to this
    ''' button.
    ''' </summary>
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Walks every selected DG1 row, deletes its voucher and payment row, then applies the summed
    ''' amount to the installment record and reloads the grids while keeping the grid position.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim mSQLCUM As String
        Dim mtablo As New DataTable
        Dim mmtablo As New DataTable
        Dim nK As Integer
        ' Set to 1 as soon as one selected row is found; stays 0 if nothing is selected.
        Dim sec As Integer = 0
        Dim tur, gid, itur, iid As Integer
        Dim ctur, cid, otur, oid As Integer
        ' Sums column 7 only for rows whose payment record was actually deleted, so the later
        ' installment update subtracts only what was removed.
        Dim Odenen_Toplam As Double = 0
        Dim mmesaj As String = ""

        'KULLANICI KAYIT SİLME YETKINİZ YOKTUR

        If KUL.PRM_Silme <> XL_Evet Then
            SORU("Uyarı", "Kayıt Silme Yetkiniz Yoktur.", "T")

            '~~> Odağı Grid Alana Al
            XGrid1.Focus()

            Exit Sub
        End If

        '~~> Seçim Yapılmış Mı 
        For nK = 0 To tablo1.Rows.Count - 1
            ' This first pass only answers whether anything is selected and stops at the first
            ' hit; the real work is in the second loop.
            If DG1.IsSelected(nK) Then
                sec = 1
                Exit For
            End If
        Next

        If sec = 0 Then
            SORU("Uyarı", "Kayıt Seçilmemiştir Lütfen Seçim Yapınız.", "T")

            '~~> Odağı Butona Ver
            Button5.Focus()
            Exit Sub
        End If


        Try
            For nK = 0 To tablo1.Rows.Count - 1

                If DG1.IsSelected(nK) Then
                    ' Columns 1 to 4 of DG1 supply the keys matched against a_tur, a_id, a_sira
                    ' and a_osira; Val turns blank or non-numeric text into 0.
                    tur = CInt(Val(DG1.Item(nK, 1)))
                    gid = CInt(Val(DG1.Item(nK, 2)))
                    itur = CInt(Val(DG1.Item(nK, 3)))
                    iid = CInt(Val(DG1.Item(nK, 4)))

                    '---------------------------------------------------------------------------------------------------------------------
                    '                                       Ödeme Dekontunu Siliyoruz
                    ''---------------------------------------------------------------------------------------------------------------------
                    mSQLCUM = ""
                    mSQLCUM = "SELECT a_ctur, a_cid, a_otur, a_oid, a_otarih"
                    mSQLCUM = mSQLCUM & " FROM " & KUL.tper & "takdetode"
                    mSQLCUM = mSQLCUM & " WHERE (a_tur = " & tur & ") AND (a_id = " & gid & ") AND (a_sira = " & itur & ") AND (a_osira = " & iid & ")"
                    '
                    mtablo = SQL_TABLO(mSQLCUM, "T", False, False, False)
                    ' With no matching payment row, all four values become 0, so none of the type
                    ' branches below (65, 29, 100, 101) match and the row is skipped without a
                    ' message.
                    If mtablo.Rows.Count <> 0 Then
                        ctur = CInt(Val(Trim(NULA(mtablo, 0, "a_ctur"))))
                        cid = CInt(Val(Trim(NULA(mtablo, 0, "a_cid"))))
                        otur = CInt(Val(Trim(NULA(mtablo, 0, "a_otur"))))
                        oid = CInt(Val(Trim(NULA(mtablo, 0, "a_oid"))))
                    Else
                        ctur = 0
                        cid = 0
                        otur = 0
                        oid = 0
                    End If

                    ' Type 65 vouchers are handled through the bank voucher class.
                    If otur = 65 Then
                        Dim Banka_Dekont As New XBanka_Dekontlari
                        ' Dekont_Bul loads the V-fields used in the log text; if the voucher is
                        ' not found, nothing is deleted for this row.
                        If Banka_Dekont.Dekont_Bul(otur, oid) Then
                            mmesaj = ""
                            mmesaj = mmesaj & "Türü        : " & otur & vbCrLf
                            mmesaj = mmesaj & "ID          : " & oid & vbCrLf
                            mmesaj = mmesaj & "Fiş Türü    : " & Banka_Dekont.V00_TurAdi & vbCrLf
                            mmesaj = mmesaj & "Tarih       : " & Banka_Dekont.V05_Tarihi & vbCrLf
                            mmesaj = mmesaj & "İşlem No    : " & Banka_Dekont.V02_IslemNosu & vbCrLf
                            mmesaj = mmesaj & "Belge No    : " & Banka_Dekont.V03_BelgeNosu & vbCrLf
                            mmesaj = mmesaj & "Kasa        : " & Banka_Dekont.V01_Kasa_Id & vbCrLf
                            mmesaj = mmesaj & "Virman Kasa : " & Banka_Dekont.V04_RefId & vbCrLf
                            mmesaj = mmesaj & "Cari Id     : " & Banka_Dekont.V04_RefId & vbCrLf
                            mmesaj = mmesaj & "Açıklama    : " & Banka_Dekont.V06_Aciklama & vbCrLf
                            mmesaj = mmesaj & "Tutar       : " & Banka_Dekont.V07_Tutar & vbCrLf
                            mmesaj = mmesaj & "Tipi        : Kasa İşlemi (Taksitli Satış)" & vbCrLf

                            ' The log entry is written only after the voucher delete succeeds.

                            If Banka_Dekont.XBANKA_SIL_65(oid) Then
                                Sil_Log("Banka İşlem", "Silindi", otur, oid, Banka_Dekont.V02_IslemNosu, Banka_Dekont.V03_BelgeNosu, Banka_Dekont.V00_TurAdi, mmesaj)
                                mSQLCUM = ""
                                ' The payment row is removed only after its voucher was deleted,
                                ' so a failed voucher delete leaves the payment in place.
                                mSQLCUM = "DELETE FROM " & KUL.tper & "takdetode"
                                mSQLCUM = mSQLCUM & " WHERE (a_tur = " & tur & ") AND (a_id = " & gid & ") AND (a_sira = " & itur & ") AND (a_osira = " & iid & ")"
                                If SQL_KOS(mSQLCUM) Then
                                    ' The amount is added only when SQL_KOS reports success for
                                    ' the DELETE.
                                    Odenen_Toplam = Odenen_Toplam + Val(DG1.Item(nK, 7))
                                End If
                            Else
                                MKUTU("Tahsilatı Yapılan Banka İşlemi Silinemez", "T", "Uyarı")
                            End If
                        End If
                    End If

                    ' Type 29 follows the same find, log, delete sequence through the cash voucher
                    ' class, using Dekont_Sil instead of XBANKA_SIL_65.
                    If otur = 29 Then
                        Dim Kasa_Dekont As New XKasa_Dekontlari
                        If Kasa_Dekont.Dekont_Bul(otur, oid) Then
                            mmesaj = ""
                            mmesaj = mmesaj & "Türü        : " & otur & vbCrLf
                            mmesaj = mmesaj & "ID          : " & oid & vbCrLf
                            mmesaj = mmesaj & "Fiş Türü    : " & Kasa_Dekont.V00_TurAdi & vbCrLf
                            mmesaj = mmesaj & "Tarih       : " & Kasa_Dekont.V05_Tarihi & vbCrLf
                            mmesaj = mmesaj & "İşlem No    : " & Kasa_Dekont.V02_IslemNosu & vbCrLf
                            mmesaj = mmesaj & "Belge No    : " & Kasa_Dekont.V03_BelgeNosu & vbCrLf
                            mmesaj = mmesaj & "Kasa        : " & Kasa_Dekont.V01_Kasa_Id & vbCrLf
                            mmesaj = mmesaj & "Virman Kasa : " & Kasa_Dekont.V04_RefId & vbCrLf
                            mmesaj = mmesaj & "Cari Id     : " & Kasa_Dekont.V04_RefId & vbCrLf
                            mmesaj = mmesaj & "Açıklama    : " & Kasa_Dekont.V06_Aciklama & vbCrLf
                            mmesaj = mmesaj & "Tutar       : " & Kasa_Dekont.V07_Tutar & vbCrLf
                            mmesaj = mmesaj & "Tipi        : Kasa İşlemi (Taksitli Satış)" & vbCrLf

                            If Kasa_Dekont.Dekont_Sil(otur, oid) Then
                                Sil_Log("Kasa İşlem", "Silindi", otur, oid, Kasa_Dekont.V02_IslemNosu, Kasa_Dekont.V03_BelgeNosu, Kasa_Dekont.V00_TurAdi, mmesaj)
                                mSQLCUM = ""
                                mSQLCUM = "DELETE FROM " & KUL.tper & "takdetode"
                                mSQLCUM = mSQLCUM & " WHERE (a_tur = " & tur & ") AND (a_id = " & gid & ") AND (a_sira = " & itur & ") AND (a_osira = " & iid & ")"
                                If SQL_KOS(mSQLCUM) Then
                                    Odenen_Toplam = Odenen_Toplam + Val(DG1.Item(nK, 7))
                                End If
                            Else
                                MKUTU("Kasa İşlemi Silinemez", "T", "Uyarı")
                            End If
                        End If
                    End If

                    ' Types 100 and 101 only raise a warning; neither the voucher nor the payment
                    ' row is touched.
                    If otur = 100 Or otur = 101 Then
                        MKUTU("Çek/Senet Tahsilatları Buradan Silinemez.", "T", "Uyarı")
                    End If
                End If

            Next
        Catch ex As Exception
            ' An exception ends the loop at the failing row, but rows already deleted stay deleted
            ' and their sum still reaches the update below.
            MKUTU(ex.Message, "T", "Uyarı")
        End Try

        ' Skipped entirely when no payment row was deleted.
        If Odenen_Toplam <> 0 Then
            mSQLCUM = ""
            mSQLCUM = "Update " & KUL.tper & "takdet"
            ' Worked example: a_borcu 1000, a_odenen 300 and 200 deleted give a_odenen 100 and
            ' a_kalan 900. Both figures come from XGrid1's current row, while the WHERE uses tur,
            ' gid and itur left over from the last selected row processed. Leaving out a_osira
            ' means the WHERE targets the installment rather than a payment.
            mSQLCUM = mSQLCUM & " SET a_odenen = " & XGrid1.X_NULD(XGrid1.CurrentCell.RowIndex, "a_odenen") - Odenen_Toplam & ", "
            mSQLCUM = mSQLCUM & " a_kalan = " & XGrid1.X_NULD(XGrid1.CurrentCell.RowIndex, "a_borcu") - (XGrid1.X_NULD(XGrid1.CurrentCell.RowIndex, "a_odenen") - Odenen_Toplam) & ""
            mSQLCUM = mSQLCUM & " WHERE (a_tur = " & tur & ") AND (a_id = " & gid & ") AND (a_sira = " & itur & ")"
            If SQL_KOS(mSQLCUM) Then

            End If
        End If

        ' The current cell is captured before the reloads and restored afterwards, so the user
        ' stays on the same row.
        Dim KONUM_CEK As XGrid.Yapi = Nothing

        KONUM_CEK = XGrid1.CurrentCell

        ' The payment details are reloaded before the installment list.
        TAKSIT_ODEDET_oku()
        TAKSIT_ODE_oku()

        XGrid1.CurrentCell = KONUM_CEK
    End Sub

    ''' <summary>
    ''' Saves, reloads, then builds a fixed-width statement of every installment plus the latest
    ''' collection and sends it to a batch printer script.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim tablo As New DataTable
        Dim ptablo As New DataTable
        Dim mmSQLCUM, mDeger As String
        Dim mid As Long
        Dim mBorc As Double = 0
        Dim mOdenen As Double = 0
        Dim mKalan As Double = 0
        Dim mODEME_MIKTAR As Double = 0

        ' Nothing is printed unless the save succeeds.
        If kaydet(False) = False Then Exit Sub

        TAKSIT_ODE_oku()

        ' Printing happens only when XGrid1 has more than one row.
        If (XGrid1.RowCount - 1) > 0 Then

            mmSQLCUM = ""
            ' Totals the customer's collections that came from the TAKSIT source, grouped by date
            ' and creation time. The self-join through a_yerid/a_yertur reaches the voucher row,
            ' whose type (29 or 65) decides whether the cash or bank code and name are shown.
            mmSQLCUM = "SELECT NakitGC.a_tarih, SUM(NakitGC.a_mebla) as a_odenen, NakitGC.a_cdate, NakitGC.a_ctime,"
            mmSQLCUM = mmSQLCUM & "  CASE NakitGC2.a_tur WHEN 29 THEN Kasa.a_kod WHEN 65 THEN Banka.a_kod END AS RefKod, "
            mmSQLCUM = mmSQLCUM & "  CASE NakitGC2.a_tur WHEN 29 THEN Kasa.a_adi WHEN 65 THEN Banka.a_adi END AS RefAdi, tbl_user.a_adi AS a_tyapan"

            mmSQLCUM = mmSQLCUM & " FROM " & KUL.tper & "nakitgc AS NakitGC INNER JOIN"
            mmSQLCUM = mmSQLCUM & " " & KUL.tper & "nakitgc AS NakitGC2 ON NakitGC.a_yerid = NakitGC2.a_id AND NakitGC.a_yertur = NakitGC2.a_tur LEFT OUTER JOIN"
            mmSQLCUM = mmSQLCUM & " " & KUL.tfrm & "kasa AS Kasa ON NakitGC2.a_kasa_id = Kasa.a_id LEFT OUTER JOIN"
            mmSQLCUM = mmSQLCUM & " " & KUL.tfrm & "banka AS Banka ON NakitGC2.a_banka_id = Banka.a_id LEFT OUTER JOIN"
            mmSQLCUM = mmSQLCUM & " tbl_user ON NakitGC2.a_cuser = tbl_user.a_id"

            mmSQLCUM = mmSQLCUM & " WHERE (NakitGC.a_cari_id = " & Val(TextBox6.Tag) & ") AND (NakitGC.a_yer = 'TAKSIT')"
            mmSQLCUM = mmSQLCUM & " GROUP BY NakitGC.a_tarih, NakitGC.a_cdate, NakitGC.a_ctime, Kasa.a_kod, Kasa.a_adi, Banka.a_kod, Banka.a_adi, NakitGC2.a_tur, tbl_user.a_adi"
            ' Sorting newest first makes row 0, read just below, the most recent collection.
            mmSQLCUM = mmSQLCUM & " ORDER BY  NakitGC.a_cdate DESC, NakitGC.a_ctime DESC"
            ptablo = SQL_TABLO(mmSQLCUM, "T", False, False, False)
            mODEME_MIKTAR = NULD(ptablo, 0, "a_odenen")

            ' The statement lines come from the form-level table, not from the payment query.
            tablo = Me.tablo

            Label5.Text = AD_SOY(Label5.Text)

            ' Output mode recreates OUT.TXT on every print, so earlier content never carries over.
            FileOpen(1, "OUT.TXT", OpenMode.Output)

            PrintLine(1, "")
            PrintLine(1, "")
            ' The company name and contact line are centred in 79 columns.
            PrintLine(1, TURK(Yasla(KUL.FIRAD, 79, "ORT"), 1))
            PrintLine(1, TURK(Yasla(KUL.FIRMA_Yetkili & " " & KUL.FIRMA_Telefon, 79, "ORT"), 1))
            PrintLine(1, "")
            PrintLine(1, "")

            PrintLine(1, TURK("Tarih         : " & TTAR.TARIH, 1))
            PrintLine(1, TURK("Müşteri Kodu  : " & TextBox6.Text, 1))
            PrintLine(1, TURK("Müşteri Adi   : " & Label5.Text, 1))
            PrintLine(1, "")

            PrintLine(1, TURK("Geçmiş Borcu       : ", 1) & 0)
            PrintLine(1, TURK("Tahsilat Tarihi    : ", 1) & NULA(ptablo, 0, "a_tarih"))
            PrintLine(1, TURK("Tahsilat Tutarı    : ", 1) & Format(mODEME_MIKTAR, "###,###.00"))
            PrintLine(1, "")

            PrintLine(1, TURK("Sıra  Vade Tarihi         Borcu Ödedigi Tar.        Ödenen         Kalan", 1))

            PrintLine(1, TURK("----- ----------- ------------- ------------ ------------- -------------", 1))

            Dim t6 As String

            For mid = 0 To tablo.Rows.Count - 1
                t6 = ""
                ' The sequence number is the 0-based row index.
                t6 = Yasla(Trim(Str(mid)), 5, "SAG") & " "

                ' The field widths 5, 11, 13, 12, 13 and 13 match the dashed header columns, so
                ' every line stays aligned.
                t6 = t6 & Yasla(NULA(tablo, mid, "a_ttarih"), 11, "SOL") & " "
                ' Rows with nothing paid print blanks of the same width in the payment date and
                ' paid columns, keeping the remaining-balance column aligned.
                If NULD(tablo, mid, "a_odenen") <> 0 Then
                    t6 = t6 & Yasla(Format(NULD(tablo, mid, "a_borcu"), "###,###.00"), 13, "SAG") & " "
                    t6 = t6 & Yasla(NULA(tablo, mid, "a_otarih"), 12, "SOL") & " "
                    t6 = t6 & Yasla(Format(NULD(tablo, mid, "a_odenen"), "###,###.00"), 13, "SAG") & " "
                    t6 = t6 & Yasla(Format(NULD(tablo, mid, "a_kalan"), "###,###.00"), 13, "SAG") & " TL"
                Else
                    t6 = t6 & Yasla(Format(NULD(tablo, mid, "a_borcu"), "###,###.00"), 13, "SAG") & " "
                    t6 = t6 & Yasla(" ", 12, "SOL") & " "
                    t6 = t6 & Yasla(" ", 13, "SAG") & " "
                    t6 = t6 & Yasla(Format(NULD(tablo, mid, "a_kalan"), "###,###.00"), 13, "SAG") & " TL"
                End If

                PrintLine(1, TURK(t6, 1))

                ' Totals are accumulated for every row, paid or not, and printed under the
                ' separator.
                mBorc = mBorc + NULD(tablo, mid, "a_borcu")
                mOdenen = mOdenen + NULD(tablo, mid, "a_odenen")
                mKalan = mKalan + NULD(tablo, mid, "a_kalan")
            Next

            PrintLine(1, "")
            PrintLine(1, "----- ----------- ------------- ------------ ------------- -------------")

            t6 = ""
            t6 = Yasla(" ", 5, "SAG") & " "
            t6 = t6 & Yasla(" ", 11, "SOL") & " "

            t6 = t6 & Yasla(Format(mBorc, "###,###.00"), 13, "SAG") & " "
            t6 = t6 & Yasla(" ", 12, "SOL") & " "
            t6 = t6 & Yasla(Format(mOdenen, "###,###.00"), 13, "SAG") & " "
            t6 = t6 & Yasla(Format(mKalan, "###,###.00"), 13, "SAG")
            PrintLine(1, TURK(t6, 1))
            PrintLine(1, "")

            PrintLine(1, TURK("Tahsilatı Yapan : ", 1) & TURK(KUL.ADI, 1))

            ' With the form-feed setting on, the page is ejected with Chr(12); otherwise 13 blank
            ' lines advance the paper.
            If KUL.PRM_prnson = XL_Evet Then
                PrintLine(1, Chr(12))

            Else
                For mid = 1 To 13
                    PrintLine(1, TURK("", 1))
                Next
            End If

            ' The file is closed before the script runs, so yaz.bat reads the complete output.
            FileClose(1)

            mDeger = "yaz.bat OUT.TXT"
            ' Shell starts the script in a hidden window and returns without waiting for printing
            ' to finish.
            Shell(mDeger, AppWinStyle.Hide)

        End If
    End Sub

End Class
