' Moves one cheque or note record to a new status and keeps the related cash, bank and account
' figures in step. Each forward change writes at most one nakitgc row and adjusts balances through
' BG. It then stores the status being left in a_odurum of bordrodetay, along with a link to that
' row in a_tahtur/a_tahid or a_iadetur/a_iadeid, and appends a route entry through Cek_Seyir.
' 'Önceki Duruma Dön' reads those same link columns back to delete the row, reverse the balances
' and swap the statuses, so any change to a forward write needs a matching change in the undo.
' Locals such as x1, sorgu and cek_seyir are shared by every branch, and every path that shows the
' success message then calls Button1_Click.
Partial Public Class CSLISTE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Changes the status of the document in SCID/CSNO/CSTUR. Label11 holds the current status and
    ''' ComboBox4 the new one. Most branches leave through Exit Sub only after their writes succeed.
    ''' When a write fails, execution continues into the later checks and branches with the same
    ''' ComboBox4 value; only a failed cash or bank row of a collection or payment ends the click.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        'DURUM DEĞİŞTİR İŞLEMİ

        Dim TB2 As New DataTable
        ' TB3 holds the a_iadetur/a_iadeid link read back when a return is undone. TB4 holds the
        ' bank slip row that lists this document, and TB5 the kasa and bank ids of the cash row
        ' being undone. TB2 is filled once from bordrodetay before the collection cases.
        Dim TB3 As New DataTable
        Dim TB4 As New DataTable
        Dim TB5 As New DataTable

        ' pB_ID is the new number taken from TSAY for the bank slip collection and the two return
        ' branches. It becomes a_id of the inserted nakitgc row and also the link id written back
        ' to bordrodetay.
        Dim pB_ID As Long
        ' x1 is the kasa or bank id used for nakitgc and the BG calls. It starts from the
        ' HL_LISTE1 selection and is replaced by the slip's bank when the current status is a bank
        ' one. During the undo it is replaced again by the ids stored on the cash row itself.
        Dim x1 As Long
        ' C_ID is set to -1 at every assignment in this method. It is used as a_ref_id, as both
        ' TERS_ISLEM ids and as the first argument of cari_guncelle in the collection cases and
        ' their undo.
        Dim C_ID As Long
        ' fis_turu and fis_id name the nakitgc row a branch writes. The pair is copied into
        ' a_yertur/a_yerid and into the bordrodetay link columns so the undo can find the row
        ' again.
        Dim fis_turu As Long
        Dim fis_id As Long
        ' gc1 is 'G' for an incoming row and 'C' for an outgoing one. It goes into a_gc and picks
        ' which of the two balance pairs runs once TERS_ISLEM has been saved.
        Dim gc1 As String


        ' sorgu is rebuilt from scratch for each statement, so every block opens with a plain
        ' assignment rather than appending to an earlier query.
        Dim sorgu As String

        ' A single Cek_Seyir instance serves every branch. All six of its properties are set again
        ' right before each EKLE_cek_seyir call, so nothing carries over from an earlier use.
        Dim cek_seyir As New eyaz.eyazdll4.Cek_Seyir
        ' BankaTahsil stays 0 unless CSTUR is ÇG or SG. It is the nakitgc a_tur of the bank slip
        ' collection row and the value the undo later deletes by.
        Dim BankaTahsil As Long = 0

        Dim cari_id As Long = 0

        ' cari_id is read once up front from the tfrm-prefixed cari table using Label20.Text,
        ' because both return branches and their undo pass it to nakitgc and to cari_guncelle.
        cari_id = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "cari", "a_kod", "a_id", Label20.Text)


        ' Val turns the Tag into a number. A Tag with no leading digits gives 0, which later makes
        ' the kasa or bank warning fire.
        x1 = Val(HL_LISTE1.T_Kod.Tag)

        ' When the current status is a bank one, the collection and bounce changes are handled
        ' here and leave before the general checks below.
        If Label11.Text = "Banka Tahsil" Or Label11.Text = "Banka Teminat" Then

            ' Finds the bank slip (bnkbordro) that lists this document, matching on the a_xtur,
            ' a_xmasterid and a_xid columns of its detail rows, to learn the slip's bank and its
            ' a_bloke flag.
            sorgu = "SELECT  det.a_xtur, det.a_xmasterid, det.a_xid, mas.a_bnkid, mas.a_bloke"
            sorgu = sorgu & " FROM  "
            sorgu = sorgu & " " & eyaz.eyazdll4.KUL.tfrm & "bnkbordrodetay AS det INNER JOIN"
            sorgu = sorgu & " " & eyaz.eyazdll4.KUL.tfrm & "bnkbordro AS mas ON det.a_tur = mas.a_tur AND det.a_id = mas.a_id"
            ' CSTUR is written as an N'' literal after TIRNAK_TEM, while SCID and CSNO go in as
            ' numbers through Val.
            sorgu = sorgu & " WHERE (det.a_xtur = N'" & eyaz.eyazdll4.TIRNAK_TEM(CSTUR.Text) & "') AND (det.a_xmasterid = " & Val(SCID.Text) & ") AND (det.a_xid = " & Val(CSNO.Text) & ")"
            TB4 = eyaz.eyazdll4.SQL_TABLO(sorgu, "T", False, False, False)
            ' The slip's bank overrides the HL_LISTE1 choice, so the bank balance changed below
            ' belongs to the bank the document was handed to.
            x1 = eyaz.eyazdll4.NULN(TB4, 0, "a_bnkid")

            If ComboBox4.Text = "Bankada Tahsil Edildi" Then

                ' The mapping is 77 for ÇG and 79 for SG, as marked; any other CSTUR leaves
                ' BankaTahsil at 0.
                If CSTUR.Text = "ÇG" Then
                    BankaTahsil = 77 'ÇEK
                End If

                If CSTUR.Text = "SG" Then
                    BankaTahsil = 79 'SENET
                End If

                'EKLEME
                pB_ID = eyaz.eyazdll4.TSAY.MAX_FIS_BANKACS(BankaTahsil, 1)

                'NAKİT GİRİŞ

                sorgu = ""
                ' An INSERT ... SELECT built only from literal values adds exactly one row. a_yer
                ' 'ÇSBORDRO', together with a_yertur and a_yerid set to BankaTahsil and pB_ID, is
                ' the key the undo's DELETE uses, reached through the same pair saved in
                ' a_tahtur/a_tahid.
                sorgu = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_banka_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
                sorgu = sorgu & " SELECT "
                sorgu = sorgu & " " & BankaTahsil & " AS a_tur, "
                sorgu = sorgu & " " & pB_ID & " AS a_id, "
                sorgu = sorgu & " 'G' AS a_gc, "
                sorgu = sorgu & " " & x1 & " AS a_banka_id, "
                ' The transaction number and the document number share one text built from pB_ID;
                ' for pB_ID 15 both become ÇSBRD-15.
                sorgu = sorgu & " 'ÇSBRD-" & pB_ID & "' AS a_islemno, "
                sorgu = sorgu & " 'ÇSBRD-" & pB_ID & "' AS a_belgeno, "
                ' The reference id is fixed at -1 here, unlike the return rows, which carry
                ' cari_id.
                sorgu = sorgu & "  " & -1 & "  AS a_ref_id, "
                ' The transaction date is TarihUk of the date box, while a_cdate and a_mdate use
                ' today's date.
                sorgu = sorgu & " '" & Ttextbox3.TarihUk & "' AS a_tarih, "
                If CSTUR.Text = "ÇG" Then
                    ' The fixed prefix and Label21 each pass through TIRNAK_TEM separately before
                    ' they are placed between the quotes.
                    sorgu = sorgu & " '" & eyaz.eyazdll4.TIRNAK_TEM("Bankada Tahsil Edilen Çek Vade:" & Label19.Text & " PNo:" & CPNO.Text & " (BÇTA) ") & eyaz.eyazdll4.TIRNAK_TEM(Label21.Text) & "' AS a_ack, "
                End If
                If CSTUR.Text = "SG" Then
                    sorgu = sorgu & " '" & eyaz.eyazdll4.TIRNAK_TEM("Bankada Tahsil Edilen Senet Vade:" & Label19.Text & " PNo:" & CPNO.Text & " (BSTA) ") & eyaz.eyazdll4.TIRNAK_TEM(Label21.Text) & "' AS a_ack, "
                End If

                ' The amount comes from Label22 after V_SIL. Val then reads that result up to the
                ' first character it cannot parse, with a period as the decimal point, so a result
                ' of 1250.50 gives 1250.5.
                sorgu = sorgu & " " & Val(eyaz.eyazdll4.V_SIL(Label22.Text)) & " AS a_mebla, "
                sorgu = sorgu & " 'ÇSBORDRO' AS a_yer, "
                sorgu = sorgu & " " & Val(BankaTahsil) & " AS a_yertur, "
                sorgu = sorgu & " " & Val(pB_ID) & " AS a_yerid, "
                sorgu = sorgu & " '" & eyaz.eyazdll4.KUL.KOD & "' AS a_cuser, "
                ' The creation and change stamps both take today's date through TR2UK and the
                ' short time string, so a new row starts with identical c and m fields.
                sorgu = sorgu & " '" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
                sorgu = sorgu & " '" & Date.Now.ToShortTimeString & "' AS a_ctime, "
                sorgu = sorgu & " '" & eyaz.eyazdll4.KUL.KOD & "' AS a_muser, "
                sorgu = sorgu & " '" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
                sorgu = sorgu & " '" & Date.Now.ToShortTimeString & "' AS a_mtime;"

                ' Inserts call SQL_KOS with its default second argument, while the bordrodetay
                ' updates pass False. Its Boolean result decides whether the branch goes on.
                If eyaz.eyazdll4.SQL_KOS(sorgu) = True Then

                    'B R A N D A   D E Ğ İ Ş İ M L E R İ    O R İ J İ N A L    F İ Ş T E             --                                  T A M A M L A N D I 

                    'BANKADA güncelleme 
                    eyaz.eyazdll4.BG.banka_guncelle(x1, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "B+")

                    ' a_odurum keeps the status being left, and a_tahtur/a_tahid point to the row
                    ' just written. The undo swaps the statuses back and deletes by this link.
                    sorgu = ""
                    sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay"
                    sorgu = sorgu & " SET "
                    sorgu = sorgu & " a_odurum = '" & eyaz.eyazdll4.TIRNAK_TEM(Label11.Text) & "', "
                    sorgu = sorgu & " a_durum = '" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox4.Text) & "', "
                    sorgu = sorgu & " a_tahtur = " & BankaTahsil & ", "
                    sorgu = sorgu & " a_tahid = " & pB_ID & " "
                    ' Every statement in this method uses the same document key: a_masterid from
                    ' SCID, a_id from CSNO and a_tur from CSTUR.
                    sorgu = sorgu & " WHERE (a_masterid = " & Val(SCID.Text) & ") AND (a_id = " & Val(CSNO.Text) & ") AND (a_tur = '" & eyaz.eyazdll4.TIRNAK_TEM(CSTUR.Text) & "')"
                    ' Only a successful update logs the route, shows the message and leaves. The
                    ' nakitgc row and the B+ call made above stay in place either way.
                    If eyaz.eyazdll4.SQL_KOS(sorgu, False) = True Then
                        'ÇEK SENET GÜZERGAHI EKLEME
                        'Bankada Tahsil Edildi

                        cek_seyir.C_TUR = CSTUR.Text
                        cek_seyir.C_MASTERID = Val(SCID.Text)
                        cek_seyir.C_ID = Val(CSNO.Text)
                        ' The route entry uses the new status text as both its status and its
                        ' description.
                        cek_seyir.C_DURUM = ComboBox4.Text
                        cek_seyir.C_TARIH = Ttextbox3.TextBox1.Text
                        cek_seyir.C_ACIKLAMA = ComboBox4.Text
                        cek_seyir.EKLE_cek_seyir()

                        ' The closing steps are: show the message, hide GB1, focus TextBox2, and
                        ' rerun Button1's handler with the same sender and e. The same four steps
                        ' end every successful branch.
                        eyaz.eyazdll4.SORU("Bilgi", "Evrak durumu değiştirildi", "T")
                        GB1.Visible = False
                        TextBox2.Focus()
                        'BUTON TIKLAT
                        Button1_Click(sender, e)
                        Exit Sub
                    End If

                End If

            End If

            ' A bounce at the bank only rewrites the status. No nakitgc row is written, no balance
            ' changes, and a_tahtur/a_tahid keep whatever they already held.
            If ComboBox4.Text = "Bankada Karşılıksız" Then
                sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay"
                sorgu = sorgu & " SET "
                sorgu = sorgu & " a_odurum = '" & eyaz.eyazdll4.TIRNAK_TEM(Label11.Text) & "', "
                sorgu = sorgu & " a_durum = '" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox4.Text) & "' "
                sorgu = sorgu & " WHERE (a_masterid = " & Val(SCID.Text) & ") AND (a_id = " & Val(CSNO.Text) & ") AND (a_tur = '" & eyaz.eyazdll4.TIRNAK_TEM(CSTUR.Text) & "')"

                ' The route entry is logged only when the status update succeeds.
                If eyaz.eyazdll4.SQL_KOS(sorgu, False) = True Then

                    'ÇEK SENET GÜZERGAHI EKLEME
                    'BANKADA KARŞILIKSIZ DEĞİŞTİR
                    cek_seyir.C_TUR = CSTUR.Text
                    cek_seyir.C_MASTERID = Val(SCID.Text)
                    cek_seyir.C_ID = Val(CSNO.Text)
                    cek_seyir.C_DURUM = ComboBox4.Text
                    cek_seyir.C_TARIH = Ttextbox3.TextBox1.Text
                    cek_seyir.C_ACIKLAMA = ComboBox4.Text
                    cek_seyir.EKLE_cek_seyir()


                End If

                ' Here the message and exit follow whether or not the update succeeded, unlike the
                ' collection branch above.
                eyaz.eyazdll4.SORU("Bilgi", "Evrak durumu değiştirildi", "T")
                GB1.Visible = False
                TextBox2.Focus()
                'BUTON TIKLAT
                Button1_Click(sender, e)
                Exit Sub

            End If
        End If

        'pörtföye iade alındığında diğer evrak üzerinde değişim yok
        If ComboBox4.Text = "Pörtföye İade" Then

            'pörtföye iade alınıyor nakit girişe yazılmalı
            fis_turu = 24
            'EKLEME
            pB_ID = eyaz.eyazdll4.TSAY.MAX_FIS_CH(fis_turu, 1)

            ' For a return to portfolio of ÇÇC or SÇC, a 'G' row of type 24, numbered by
            ' MAX_FIS_CH, is written against cari_id. cari_id also goes into a_ref_id, and the
            ' amount is made negative.
            sorgu = ""
            sorgu = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_cari_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_vtarih, a_tip, a_cka, a_ckasa_id )"
            sorgu = sorgu & " SELECT "
            sorgu = sorgu & " " & fis_turu & " AS a_tur, "
            sorgu = sorgu & " " & pB_ID & " AS a_id, "
            sorgu = sorgu & " 'G' AS a_gc, "
            sorgu = sorgu & " " & cari_id & " AS a_cari_id, "
            If CSTUR.Text = "ÇÇC" Then
                ' The prefix is ÇPİADE for ÇÇC and SPİADE for SÇC; pB_ID 8 gives ÇPİADE-8.
                sorgu = sorgu & " 'ÇPİADE-" & pB_ID & "' AS a_islemno, "
                sorgu = sorgu & " 'ÇPİADE-" & pB_ID & "' AS a_belgeno, "
            End If
            If CSTUR.Text = "SÇC" Then
                sorgu = sorgu & " 'SPİADE-" & pB_ID & "' AS a_islemno, "
                sorgu = sorgu & " 'SPİADE-" & pB_ID & "' AS a_belgeno, "
            End If


            ' The return rows use cari_id as their reference id, where the collection rows use -1.
            sorgu = sorgu & "  " & cari_id & "  AS a_ref_id, "
            sorgu = sorgu & " '" & Ttextbox3.TarihUk & "' AS a_tarih, "
            If CSTUR.Text = "ÇÇC" Then
                sorgu = sorgu & " '" & eyaz.eyazdll4.TIRNAK_TEM("Pörtföye İade Alınan Çek Vade:" & Label19.Text & " PörtNo:" & CPNO.Text) & "'" & " AS a_ack, "
            End If
            If CSTUR.Text = "SÇC" Then
                sorgu = sorgu & " '" & eyaz.eyazdll4.TIRNAK_TEM("Pörtföye İade Alınan Senet Vade:" & Label19.Text & "PörtNo:" & CPNO.Text) & "'" & " AS a_ack, "
            End If

            ' The stored amount is negated: a label of 500 stores -500, while cari_guncelle below
            ' receives the positive 500 with 'B-'.
            sorgu = sorgu & " " & Val(eyaz.eyazdll4.V_SIL(Label22.Text)) * -1 & " AS a_mebla, "
            sorgu = sorgu & " 'ÇSBORDRO' AS a_yer, "
            sorgu = sorgu & " " & fis_turu & " AS a_yertur, "
            sorgu = sorgu & " " & pB_ID & " AS a_yerid, "
            sorgu = sorgu & " '" & eyaz.eyazdll4.KUL.KOD & "' AS a_cuser, "
            sorgu = sorgu & " '" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
            sorgu = sorgu & " '" & Date.Now.ToShortTimeString & "' AS a_ctime, "
            sorgu = sorgu & " '" & eyaz.eyazdll4.KUL.KOD & "' AS a_muser, "
            sorgu = sorgu & " '" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
            ' This SELECT continues past a_mtime with a comma because a_vtarih, a_tip, a_cka and
            ' a_ckasa_id follow; the statement ends at a_ckasa_id.
            sorgu = sorgu & " '" & Date.Now.ToShortTimeString & "' AS a_mtime,"

            ' The value date repeats the transaction date, taken from the same box.
            sorgu = sorgu & " '" & Ttextbox3.TarihUk & "' AS a_vtarih,"

            If CSTUR.Text = "ÇÇC" Then
                sorgu = sorgu & " '" & "ÇEK" & "' AS a_tip,"
            End If
            If CSTUR.Text = "SÇC" Then
                sorgu = sorgu & " '" & "SENET" & "' AS a_tip,"
            End If

            ' a_cka is the literal A and a_ckasa_id is 0 in both return branches.
            sorgu = sorgu & " '" & "A" & "' AS a_cka,"
            sorgu = sorgu & " " & 0 & " AS a_ckasa_id;"
            ' The balance change, the status update and the exit all depend on this insert
            ' succeeding.
            If eyaz.eyazdll4.SQL_KOS(sorgu) = True Then


                'cari_id pörtföye iade yapılacak cari ID

                'Fişe göre yapılan tahsilatı ileriye dönük tarihçe nakit akış tablosuna yazıyor.
                eyaz.eyazdll4.BG.cari_guncelle(cari_id, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "B-")

                ' Return branches store their link in a_iadetur/a_iadeid rather than
                ' a_tahtur/a_tahid. The undo reads these two columns to find the row to delete.
                sorgu = ""
                sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay"
                sorgu = sorgu & " SET "
                sorgu = sorgu & " a_odurum = '" & eyaz.eyazdll4.TIRNAK_TEM(Label11.Text) & "', "
                sorgu = sorgu & " a_durum = '" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox4.Text) & "', "
                sorgu = sorgu & " a_iadetur = " & fis_turu & ", "
                sorgu = sorgu & " a_iadeid = " & pB_ID & " "
                sorgu = sorgu & " WHERE (a_masterid = " & Val(SCID.Text) & ") AND (a_id = " & Val(CSNO.Text) & ") AND (a_tur = '" & eyaz.eyazdll4.TIRNAK_TEM(CSTUR.Text) & "')"
                If eyaz.eyazdll4.SQL_KOS(sorgu, False) = True Then

                    'ÇEK SENET GÜZERGAHI EKLEME

                    cek_seyir.C_TUR = CSTUR.Text
                    cek_seyir.C_MASTERID = Val(SCID.Text)
                    cek_seyir.C_ID = Val(CSNO.Text)
                    ' As in the bank branches, the route status and description are both the new
                    ' ComboBox4 text.
                    cek_seyir.C_DURUM = ComboBox4.Text
                    cek_seyir.C_TARIH = Ttextbox3.TextBox1.Text
                    cek_seyir.C_ACIKLAMA = ComboBox4.Text
                    cek_seyir.EKLE_cek_seyir()


                End If

                ' This message and exit sit inside the insert's success block but outside the
                ' update's, so a failed update still ends the click here.
                eyaz.eyazdll4.SORU("Bilgi", "Evrak durumu değiştirildi", "T")
                GB1.Visible = False
                TextBox2.Focus()
                'BUTON TIKLAT
                Button1_Click(sender, e)
                Exit Sub

            End If

        End If

        'Müşteriye iade alındığında diğer evrak üzerinde değişim yok
        If ComboBox4.Text = "Müşteriye İade" Or ComboBox4.Text = "Karşılıksız" Then

            'pörtföye iade alınıyor nakit girişe yazılmalı
            fis_turu = 23
            'EKLEME
            pB_ID = eyaz.eyazdll4.TSAY.MAX_FIS_CH(fis_turu, 1)

            ' Return to customer and bounce of ÇG or SG share type 23. Each writes one 'C' row
            ' against cari_id with a negated amount, and only the a_ack text differs between the
            ' two.
            sorgu = ""
            sorgu = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_cari_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_vtarih, a_tip, a_cka, a_ckasa_id )"
            sorgu = sorgu & " SELECT "
            sorgu = sorgu & " " & fis_turu & " AS a_tur, "
            sorgu = sorgu & " " & pB_ID & " AS a_id, "
            sorgu = sorgu & " 'C' AS a_gc, "
            sorgu = sorgu & " " & cari_id & " AS a_cari_id, "
            If CSTUR.Text = "ÇG" Then
                ' The prefix is ÇİADE for ÇG and SİADE for SG, followed by pB_ID.
                sorgu = sorgu & " 'ÇİADE-" & pB_ID & "' AS a_islemno, "
                sorgu = sorgu & " 'ÇİADE-" & pB_ID & "' AS a_belgeno, "
            End If
            If CSTUR.Text = "SG" Then
                sorgu = sorgu & " 'SİADE-" & pB_ID & "' AS a_islemno, "
                sorgu = sorgu & " 'SİADE-" & pB_ID & "' AS a_belgeno, "
            End If


            sorgu = sorgu & "  " & cari_id & "  AS a_ref_id, "
            sorgu = sorgu & " '" & Ttextbox3.TarihUk & "' AS a_tarih, "

            ' The description is chosen first by the new status and then by CSTUR, giving four
            ' possible texts.
            If ComboBox4.Text = "Müşteriye İade" Then

                If CSTUR.Text = "ÇG" Then
                    sorgu = sorgu & " '" & eyaz.eyazdll4.TIRNAK_TEM("İade Edilen Çek Vade:" & Label19.Text & " PörtNo:" & CPNO.Text) & "'" & " AS a_ack, "
                End If
                If CSTUR.Text = "SG" Then
                    sorgu = sorgu & " '" & eyaz.eyazdll4.TIRNAK_TEM("İade Edilen Senet Vade:" & Label19.Text & "PörtNo:" & CPNO.Text) & "'" & " AS a_ack, "
                End If

            End If

            If ComboBox4.Text = "Karşılıksız" Then

                If CSTUR.Text = "ÇG" Then
                    sorgu = sorgu & " '" & eyaz.eyazdll4.TIRNAK_TEM("Karşılıksız Çek Vade:" & Label19.Text & " PörtNo:" & CPNO.Text) & "'" & " AS a_ack, "
                End If
                If CSTUR.Text = "SG" Then
                    sorgu = sorgu & " '" & eyaz.eyazdll4.TIRNAK_TEM("Karşılıksız Senet Vade:" & Label19.Text & "PörtNo:" & CPNO.Text) & "'" & " AS a_ack, "
                End If

            End If

            ' The amount is negated as in the portfolio return: 750 in Label22 stores -750.
            sorgu = sorgu & " " & Val(eyaz.eyazdll4.V_SIL(Label22.Text)) * -1 & " AS a_mebla, "
            sorgu = sorgu & " 'ÇSBORDRO' AS a_yer, "
            sorgu = sorgu & " " & fis_turu & " AS a_yertur, "
            sorgu = sorgu & " " & pB_ID & " AS a_yerid, "
            sorgu = sorgu & " '" & eyaz.eyazdll4.KUL.KOD & "' AS a_cuser, "
            sorgu = sorgu & " '" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
            sorgu = sorgu & " '" & Date.Now.ToShortTimeString & "' AS a_ctime, "
            sorgu = sorgu & " '" & eyaz.eyazdll4.KUL.KOD & "' AS a_muser, "
            sorgu = sorgu & " '" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
            sorgu = sorgu & " '" & Date.Now.ToShortTimeString & "' AS a_mtime,"


            sorgu = sorgu & " '" & Ttextbox3.TarihUk & "' AS a_vtarih,"
            If CSTUR.Text = "ÇG" Then
                sorgu = sorgu & " '" & "ÇEK" & "' AS a_tip,"
            End If
            If CSTUR.Text = "SG" Then
                sorgu = sorgu & " '" & "SENET" & "' AS a_tip,"
            End If
            sorgu = sorgu & " '" & "A" & "' AS a_cka,"
            sorgu = sorgu & " " & 0 & " AS a_ckasa_id;"
            ' The account side gets 'A-' here, where the portfolio return used 'B-'. The matching
            ' undo passes the amount times -1 with the same code.
            If eyaz.eyazdll4.SQL_KOS(sorgu) = True Then


                'cari_id pörtföye iade yapılacak cari ID

                'Fişe göre yapılan tahsilatı ileriye dönük tarihçe nakit akış tablosuna yazıyor.
                eyaz.eyazdll4.BG.cari_guncelle(cari_id, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "A-")

                sorgu = ""
                sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay"
                sorgu = sorgu & " SET "
                sorgu = sorgu & " a_odurum = '" & eyaz.eyazdll4.TIRNAK_TEM(Label11.Text) & "', "
                sorgu = sorgu & " a_durum = '" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox4.Text) & "', "
                ' The link is stored in a_iadetur/a_iadeid, as in the portfolio return.
                sorgu = sorgu & " a_iadetur = " & fis_turu & ", "
                sorgu = sorgu & " a_iadeid = " & pB_ID & " "
                sorgu = sorgu & " WHERE (a_masterid = " & Val(SCID.Text) & ") AND (a_id = " & Val(CSNO.Text) & ") AND (a_tur = '" & eyaz.eyazdll4.TIRNAK_TEM(CSTUR.Text) & "')"
                If eyaz.eyazdll4.SQL_KOS(sorgu, False) = True Then

                    'ÇEK SENET GÜZERGAHI EKLEME

                    cek_seyir.C_TUR = CSTUR.Text
                    cek_seyir.C_MASTERID = Val(SCID.Text)
                    cek_seyir.C_ID = Val(CSNO.Text)
                    cek_seyir.C_DURUM = ComboBox4.Text
                    cek_seyir.C_TARIH = Ttextbox3.TextBox1.Text
                    cek_seyir.C_ACIKLAMA = ComboBox4.Text
                    cek_seyir.EKLE_cek_seyir()


                End If

                ' As in the portfolio return, reaching this point needs only the insert to have
                ' succeeded.
                eyaz.eyazdll4.SORU("Bilgi", "Evrak durumu değiştirildi", "T")
                GB1.Visible = False
                TextBox2.Focus()
                'BUTON TIKLAT
                Button1_Click(sender, e)
                Exit Sub

            End If

        End If

        ' The checks below run only when no earlier branch has left. A forward change needs a kasa
        ' or bank, while the undo does not.
        If ComboBox4.Text <> "Önceki Duruma Dön" Then


            ' With x1 at 0, ComboBox5 decides which warning shows; any other ComboBox5 value
            ' passes without a warning.
            If x1 = 0 Then
                If ComboBox5.Text = "Kasa" Then 'ÇEK-SENET DAİMA BANKADA DEĞERLENECEK DİĞERLERİ KASAYA
                    eyaz.eyazdll4.SORU("Uyarı", "Bir kasa seçilmelidir.", "T")
                    HL_LISTE1.Focus()
                    Exit Sub
                End If
                If ComboBox5.Text = "Banka" Then
                    eyaz.eyazdll4.SORU("Uyarı", "Bir banka seçilmelidir.", "T")
                    HL_LISTE1.Focus()
                    Exit Sub
                End If
            End If
        End If


        ' This empty check comes after the x1 check, so an empty status with no kasa picked and
        ' ComboBox5 set to Kasa shows the kasa warning first.
        If ComboBox4.Text = "" Then
            eyaz.eyazdll4.SORU("Uyarı", "Yeni durum boş olamaz.", "T")
            ComboBox4.Focus()
            Exit Sub
        End If




        ' TB2 is read before any bordrodetay update in the rest of the method, so the undo sees
        ' a_durum, a_odurum, a_tahtur and a_tahid as they were stored before this click.
        sorgu = ""
        sorgu = "SELECT " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay.a_tur, " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay.a_masterid, " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay.a_id, " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay.a_odurum, "
        sorgu = sorgu & " " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay.a_durum, " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay.a_borclu, " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay.a_tutar, " & eyaz.eyazdll4.KUL.tfrm & "bordro.a_cariid, " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay.a_vadetar, "
        sorgu = sorgu & " " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay.a_tanzimtar, "
        sorgu = sorgu & " " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay.a_tahtur, "
        sorgu = sorgu & " " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay.a_tahid "
        sorgu = sorgu & " FROM " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay INNER JOIN"
        ' bordro is joined on a_tur and a_masterid so that a_cariid comes along with the detail
        ' columns.
        sorgu = sorgu & " " & eyaz.eyazdll4.KUL.tfrm & "bordro ON " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay.a_tur = " & eyaz.eyazdll4.KUL.tfrm & "bordro.a_tur AND " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay.a_masterid = " & eyaz.eyazdll4.KUL.tfrm & "bordro.a_id"
        sorgu = sorgu & " WHERE (" & eyaz.eyazdll4.KUL.tfrm & "bordrodetay.a_masterid = " & Val(SCID.Text) & ") AND (" & eyaz.eyazdll4.KUL.tfrm & "bordrodetay.a_id = " & Val(CSNO.Text) & ") AND (" & eyaz.eyazdll4.KUL.tfrm & "bordrodetay.a_tur = '" & eyaz.eyazdll4.TIRNAK_TEM(CSTUR.Text) & "')"
        TB2 = eyaz.eyazdll4.SQL_TABLO(sorgu, "T", False, False, False)

        'TAHSİL EDİLDİ
        'ÖDENDİ
        'TERKİNİ BORDROSUNDAN GELDİ
        If ComboBox4.Text = "Tahsil Edildi" Or ComboBox4.Text = "Ödendi" Then
            ' For a collection or payment into a kasa, ÇG and SG get an incoming type 29 row and
            ' ÇÇC and SÇC an outgoing type 30 row. Other CSTUR values write nothing here.
            If ComboBox5.Text = "Kasa" Then
                Select Case CSTUR.Text
                    Case "ÇG", "SG"
                        fis_turu = 29
                        gc1 = "G"
                        'EKLEME
                        fis_id = eyaz.eyazdll4.TSAY.MAX_FIS_KASA(fis_turu, 1)
                        C_ID = -1 'elektronik fatura ise ek ref_id

                        'NAKİT GİRİŞ

                        sorgu = ""
                        ' a_yer is 'KASA', and a_yertur/a_yerid repeat the row's own a_tur/a_id,
                        ' so the undo's lookup by a_yertur/a_yerid finds this same row.
                        sorgu = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_kasa_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
                        sorgu = sorgu & " SELECT "
                        sorgu = sorgu & " " & fis_turu & " AS a_tur, "
                        sorgu = sorgu & " " & fis_id & " AS a_id, "
                        sorgu = sorgu & " '" & gc1 & "' AS a_gc, "
                        sorgu = sorgu & " " & x1 & " AS a_kasa_id, "
                        If CSTUR.Text = "ÇG" Then
                            ' The prefix is ÇTA for ÇG and STA for SG; fis_id 42 gives ÇTA-42,
                            ' which is reused for TERS_ISLEM below.
                            sorgu = sorgu & " 'ÇTA-" & fis_id & "' AS a_islemno, "
                            sorgu = sorgu & " 'ÇTA-" & fis_id & "' AS a_belgeno, "
                        End If
                        If CSTUR.Text = "SG" Then
                            sorgu = sorgu & " 'STA-" & fis_id & "' AS a_islemno, "
                            sorgu = sorgu & " 'STA-" & fis_id & "' AS a_belgeno, "
                        End If

                        sorgu = sorgu & "  " & C_ID & "  AS a_ref_id, "
                        ' The date here is TR2UK of the raw date box text, unlike the bank slip
                        ' and return rows, which use TarihUk.
                        sorgu = sorgu & " '" & eyaz.eyazdll4.TTAR.TR2UK(Ttextbox3.TextBox1.Text).ToString & "' AS a_tarih, "
                        If CSTUR.Text = "ÇG" Then
                            sorgu = sorgu & " '" & eyaz.eyazdll4.TIRNAK_TEM("Vade:" & Label19.Text & " PNo:" & CPNO.Text & " (ÇTA) ") & eyaz.eyazdll4.TIRNAK_TEM(Label21.Text) & "' AS a_ack, "
                        End If
                        If CSTUR.Text = "SG" Then
                            sorgu = sorgu & " '" & eyaz.eyazdll4.TIRNAK_TEM("Vade:" & Label19.Text & " PNo:" & CPNO.Text & " (STA) ") & eyaz.eyazdll4.TIRNAK_TEM(Label21.Text) & "' AS a_ack, "
                        End If

                        ' Kasa and bank rows keep the amount positive, unlike the return rows; the
                        ' direction is carried by a_gc.
                        sorgu = sorgu & " " & Val(eyaz.eyazdll4.V_SIL(Label22.Text)) & " AS a_mebla, "
                        sorgu = sorgu & " 'KASA' AS a_yer, "
                        sorgu = sorgu & " " & fis_turu & " AS a_yertur, "
                        sorgu = sorgu & " " & fis_id & " AS a_yerid, "
                        sorgu = sorgu & " '" & eyaz.eyazdll4.KUL.KOD & "' AS a_cuser, "
                        sorgu = sorgu & " '" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
                        sorgu = sorgu & " '" & Date.Now.ToShortTimeString & "' AS a_ctime, "
                        sorgu = sorgu & " '" & eyaz.eyazdll4.KUL.KOD & "' AS a_muser, "
                        sorgu = sorgu & " '" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
                        sorgu = sorgu & " '" & Date.Now.ToShortTimeString & "' AS a_mtime;"

                        ' A failed insert leaves through the Else below. A successful one is
                        ' mirrored into TERS_ISLEM, whose fields copy the row's numbers, date,
                        ' text, amount and its KASA, id and type location.
                        If eyaz.eyazdll4.SQL_KOS(sorgu) = True Then

                            'TERS İŞLEM KAYIT
                            Dim kt As New eyaz.eyazdll4.TERS_ISLEM
                            kt.T03_T_ID = C_ID
                            If CSTUR.Text = "ÇG" Then
                                kt.T04_ISLEM_NO = "ÇTA-" & fis_id
                                kt.T05_BELGE_NO = "ÇTA-" & fis_id
                            End If
                            If CSTUR.Text = "SG" Then
                                kt.T04_ISLEM_NO = "STA-" & fis_id
                                kt.T05_BELGE_NO = "STA-" & fis_id
                            End If

                            kt.T06_REF_ID = C_ID
                            kt.T07_TARIH = Ttextbox3.TextBox1.Text
                            If CSTUR.Text = "ÇG" Then
                                ' The description appends Label21.Text as it is, whereas the SQL
                                ' text passed it through TIRNAK_TEM.
                                kt.T08_ACK = eyaz.eyazdll4.TIRNAK_TEM("Vade:" & Label19.Text & " PNo:" & CPNO.Text & " (ÇTA) ") & Label21.Text
                            End If
                            If CSTUR.Text = "SG" Then
                                kt.T08_ACK = eyaz.eyazdll4.TIRNAK_TEM("Vade:" & Label19.Text & " PNo:" & CPNO.Text & " (STA) ") & Label21.Text
                            End If

                            ' The amount is parsed again from Label22 the same way, so the
                            ' TERS_ISLEM amount equals the stored a_mebla.
                            kt.T09_MEBLA = Val(eyaz.eyazdll4.V_SIL(Label22.Text))
                            kt.T10_YER = "KASA"
                            kt.T11_YER_ID = fis_id
                            kt.T12_YER_TUR = fis_turu

                            ' Balances move only when TERS_ISLEM saves. With gc1 'G' the account
                            ' side gets A+ and kasa x1 gets B+; with 'C' the two are swapped.
                            If kt.EKLE(fis_turu) = True Then

                                'TERS İŞLEM KAYIT
                                If gc1 = "G" Then
                                    'Kasada güncelleme izlenmeli
                                    eyaz.eyazdll4.BG.cari_guncelle(C_ID, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "A+")
                                    eyaz.eyazdll4.BG.kasa_guncelle(x1, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "B+")

                                End If
                                If gc1 = "C" Then
                                    eyaz.eyazdll4.BG.cari_guncelle(C_ID, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "B+")
                                    eyaz.eyazdll4.BG.kasa_guncelle(x1, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "A+")
                                End If
                                'TERS İŞLEM KAYIT BİTİŞ

                            End If
                        Else
                            ' No cash row was written: the status and its link stay as they were.
                            Exit Sub
                        End If

                        ' The status update runs whether or not TERS_ISLEM saved; only a failed
                        ' nakitgc insert stops it.
                        sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay"
                        sorgu = sorgu & " SET "
                        sorgu = sorgu & " a_odurum = '" & eyaz.eyazdll4.TIRNAK_TEM(Label11.Text) & "', "
                        sorgu = sorgu & " a_durum = '" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox4.Text) & "', "
                        sorgu = sorgu & " a_tahtur = " & fis_turu & ", "
                        sorgu = sorgu & " a_tahid = " & fis_id & " "
                        sorgu = sorgu & " WHERE (a_masterid = " & Val(SCID.Text) & ") AND (a_id = " & Val(CSNO.Text) & ") AND (a_tur = '" & eyaz.eyazdll4.TIRNAK_TEM(CSTUR.Text) & "')"

                        ' The route entry follows only a successful update. Unlike the earlier
                        ' branches, nothing here shows a message or exits; that happens at the end
                        ' of the method.
                        If eyaz.eyazdll4.SQL_KOS(sorgu, False) = True Then

                            'ÇEK SENET GÜZERGAHI EKLEME
                            cek_seyir.C_TUR = CSTUR.Text
                            cek_seyir.C_MASTERID = Val(SCID.Text)
                            cek_seyir.C_ID = Val(CSNO.Text)
                            cek_seyir.C_DURUM = ComboBox4.Text
                            cek_seyir.C_TARIH = Ttextbox3.TextBox1.Text
                            ' The route description joins ComboBox5 with the code and name shown
                            ' in HL_LISTE1, separated by ' / '.
                            cek_seyir.C_ACIKLAMA = ComboBox5.Text & " / " & HL_LISTE1.T_Kod.Text & " / " & HL_LISTE1.T_Adi.Text
                            cek_seyir.EKLE_cek_seyir()

                        End If
                    ' The outgoing case uses type 30, gc1 'C' and the prefixes ÇTE and STE;
                    ' otherwise its steps match the incoming case.
                    Case "ÇÇC", "SÇC"
                        fis_turu = 30
                        gc1 = "C"
                        'EKLEME
                        fis_id = eyaz.eyazdll4.TSAY.MAX_FIS_KASA(fis_turu, 1)
                        C_ID = -1 'elektronik fatura ise ek ref_id


                        'NAKİT ÇIKIŞ
                        sorgu = ""
                        sorgu = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_kasa_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
                        sorgu = sorgu & " SELECT "
                        sorgu = sorgu & " " & fis_turu & " AS a_tur, "
                        sorgu = sorgu & " " & fis_id & " AS a_id, "
                        sorgu = sorgu & " '" & gc1 & "' AS a_gc, "
                        sorgu = sorgu & " " & x1 & " AS a_kasa_id, "
                        If CSTUR.Text = "ÇÇC" Then
                            ' ÇTE is used for ÇÇC and STE for SÇC, with fis_id appended.
                            sorgu = sorgu & " 'ÇTE-" & fis_id & "' AS a_islemno, "
                            sorgu = sorgu & " 'ÇTE-" & fis_id & "' AS a_belgeno, "
                        End If
                        If CSTUR.Text = "SÇC" Then
                            sorgu = sorgu & " 'STE-" & fis_id & "' AS a_islemno, "
                            sorgu = sorgu & " 'STE-" & fis_id & "' AS a_belgeno, "
                        End If

                        sorgu = sorgu & "  " & C_ID & "  AS a_ref_id, "
                        sorgu = sorgu & " '" & eyaz.eyazdll4.TTAR.TR2UK(Ttextbox3.TextBox1.Text).ToString & "' AS a_tarih, "
                        If CSTUR.Text = "ÇÇC" Then
                            sorgu = sorgu & " '" & eyaz.eyazdll4.TIRNAK_TEM("Vade:" & Label19.Text & " PNo:" & CPNO.Text & " (ÇTE) ") & eyaz.eyazdll4.TIRNAK_TEM(Label21.Text) & "' AS a_ack, "
                        End If
                        If CSTUR.Text = "SÇC" Then
                            sorgu = sorgu & " '" & eyaz.eyazdll4.TIRNAK_TEM("Vade:" & Label19.Text & " PNo:" & CPNO.Text & " (STE) ") & eyaz.eyazdll4.TIRNAK_TEM(Label21.Text) & "' AS a_ack, "
                        End If

                        sorgu = sorgu & " " & Val(eyaz.eyazdll4.V_SIL(Label22.Text)) & " AS a_mebla, "
                        sorgu = sorgu & " 'KASA' AS a_yer, "
                        sorgu = sorgu & " " & fis_turu & " AS a_yertur, "
                        sorgu = sorgu & " " & fis_id & " AS a_yerid, "
                        sorgu = sorgu & " '" & eyaz.eyazdll4.KUL.KOD & "' AS a_cuser, "
                        sorgu = sorgu & " '" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
                        sorgu = sorgu & " '" & Date.Now.ToShortTimeString & "' AS a_ctime, "
                        sorgu = sorgu & " '" & eyaz.eyazdll4.KUL.KOD & "' AS a_muser, "
                        sorgu = sorgu & " '" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
                        sorgu = sorgu & " '" & Date.Now.ToShortTimeString & "' AS a_mtime;"

                        If eyaz.eyazdll4.SQL_KOS(sorgu) = True Then

                            'TERS İŞLEM KAYIT
                            Dim kt As New eyaz.eyazdll4.TERS_ISLEM
                            kt.T03_T_ID = C_ID
                            If CSTUR.Text = "ÇÇC" Then
                                kt.T04_ISLEM_NO = "ÇTE-" & fis_id
                                kt.T05_BELGE_NO = "ÇTE-" & fis_id
                            End If
                            If CSTUR.Text = "SÇC" Then
                                kt.T04_ISLEM_NO = "STE-" & fis_id
                                kt.T05_BELGE_NO = "STE-" & fis_id
                            End If

                            kt.T06_REF_ID = C_ID
                            kt.T07_TARIH = Ttextbox3.TextBox1.Text
                            If CSTUR.Text = "ÇÇC" Then
                                kt.T08_ACK = eyaz.eyazdll4.TIRNAK_TEM("Vade:" & Label19.Text & " PNo:" & CPNO.Text & " (ÇTE) ") & Label21.Text
                            End If
                            If CSTUR.Text = "SÇC" Then
                                kt.T08_ACK = eyaz.eyazdll4.TIRNAK_TEM("Vade:" & Label19.Text & " PNo:" & CPNO.Text & " (STE) ") & Label21.Text
                            End If

                            kt.T09_MEBLA = Val(eyaz.eyazdll4.V_SIL(Label22.Text))
                            kt.T10_YER = "KASA"
                            kt.T11_YER_ID = fis_id
                            kt.T12_YER_TUR = fis_turu

                            ' With gc1 'C' the account side gets B+ and kasa x1 gets A+, the
                            ' opposite of the incoming case.
                            If kt.EKLE(fis_turu) = True Then

                                'TERS İŞLEM KAYIT
                                If gc1 = "G" Then
                                    'Kasada güncelleme izlenmeli
                                    eyaz.eyazdll4.BG.cari_guncelle(C_ID, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "A+")
                                    eyaz.eyazdll4.BG.kasa_guncelle(x1, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "B+")

                                End If
                                If gc1 = "C" Then
                                    eyaz.eyazdll4.BG.cari_guncelle(C_ID, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "B+")
                                    eyaz.eyazdll4.BG.kasa_guncelle(x1, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "A+")
                                End If
                                'TERS İŞLEM KAYIT BİTİŞ

                            End If
                        Else
                            Exit Sub
                        End If

                        ' Links the document to the outgoing row so the undo can reverse it by
                        ' a_tahtur/a_tahid.
                        sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay"
                        sorgu = sorgu & " SET "
                        sorgu = sorgu & " a_odurum = '" & eyaz.eyazdll4.TIRNAK_TEM(Label11.Text) & "', "
                        sorgu = sorgu & " a_durum = '" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox4.Text) & "', "
                        sorgu = sorgu & " a_tahtur = " & fis_turu & ", "
                        sorgu = sorgu & " a_tahid = " & fis_id & " "
                        sorgu = sorgu & " WHERE (a_masterid = " & Val(SCID.Text) & ") AND (a_id = " & Val(CSNO.Text) & ") AND (a_tur = '" & eyaz.eyazdll4.TIRNAK_TEM(CSTUR.Text) & "')"

                        If eyaz.eyazdll4.SQL_KOS(sorgu, False) = True Then

                            'ÇEK SENET GÜZERGAHI EKLEME
                            cek_seyir.C_TUR = CSTUR.Text
                            cek_seyir.C_MASTERID = Val(SCID.Text)
                            cek_seyir.C_ID = Val(CSNO.Text)
                            cek_seyir.C_DURUM = ComboBox4.Text
                            cek_seyir.C_TARIH = Ttextbox3.TextBox1.Text
                            cek_seyir.C_ACIKLAMA = ComboBox5.Text & " / " & HL_LISTE1.T_Kod.Text & " / " & HL_LISTE1.T_Adi.Text
                            cek_seyir.EKLE_cek_seyir()

                        End If
                End Select

            End If
            ' A bank collection or payment follows the same steps as the kasa case. It uses types
            ' 27 and 28, MAX_FIS_BANKA for numbering, a_banka_id, 'BANKA' and banka_guncelle.
            If ComboBox5.Text = "Banka" Then
                Select Case CSTUR.Text
                    Case "ÇG", "SG"
                        fis_turu = 27
                        gc1 = "G"
                        'EKLEME
                        fis_id = eyaz.eyazdll4.TSAY.MAX_FIS_BANKA(fis_turu, 1)
                        C_ID = -1 'elektronik fatura ise ek ref_id

                        'NAKİT GİRİŞ

                        sorgu = ""

                        sorgu = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_banka_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
                        sorgu = sorgu & " SELECT "
                        sorgu = sorgu & " " & fis_turu & " AS a_tur, "
                        sorgu = sorgu & " " & fis_id & " AS a_id, "
                        sorgu = sorgu & " '" & gc1 & "' AS a_gc, "
                        ' x1 here is the bank chosen in HL_LISTE1, or the slip's bank when the
                        ' status being left was Banka Tahsil or Banka Teminat.
                        sorgu = sorgu & " " & x1 & " AS a_banka_id, "
                        If CSTUR.Text = "ÇG" Then
                            sorgu = sorgu & " 'ÇTA-" & fis_id & "' AS a_islemno, "
                            sorgu = sorgu & " 'ÇTA-" & fis_id & "' AS a_belgeno, "
                        End If
                        If CSTUR.Text = "SG" Then
                            sorgu = sorgu & " 'STA-" & fis_id & "' AS a_islemno, "
                            sorgu = sorgu & " 'STA-" & fis_id & "' AS a_belgeno, "
                        End If

                        sorgu = sorgu & "  " & C_ID & "  AS a_ref_id, "
                        sorgu = sorgu & " '" & eyaz.eyazdll4.TTAR.TR2UK(Ttextbox3.TextBox1.Text).ToString & "' AS a_tarih, "
                        If CSTUR.Text = "ÇG" Then
                            sorgu = sorgu & " '" & eyaz.eyazdll4.TIRNAK_TEM("Vade:" & Label19.Text & " PNo:" & CPNO.Text & " (ÇTA) ") & eyaz.eyazdll4.TIRNAK_TEM(Label21.Text) & "' AS a_ack, "
                        End If
                        If CSTUR.Text = "SG" Then
                            sorgu = sorgu & " '" & eyaz.eyazdll4.TIRNAK_TEM("Vade:" & Label19.Text & " PNo:" & CPNO.Text & " (STA) ") & eyaz.eyazdll4.TIRNAK_TEM(Label21.Text) & "' AS a_ack, "
                        End If

                        sorgu = sorgu & " " & Val(eyaz.eyazdll4.V_SIL(Label22.Text)) & " AS a_mebla, "
                        sorgu = sorgu & " 'BANKA' AS a_yer, "
                        sorgu = sorgu & " " & fis_turu & " AS a_yertur, "
                        sorgu = sorgu & " " & fis_id & " AS a_yerid, "
                        sorgu = sorgu & " '" & eyaz.eyazdll4.KUL.KOD & "' AS a_cuser, "
                        sorgu = sorgu & " '" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
                        sorgu = sorgu & " '" & Date.Now.ToShortTimeString & "' AS a_ctime, "
                        sorgu = sorgu & " '" & eyaz.eyazdll4.KUL.KOD & "' AS a_muser, "
                        sorgu = sorgu & " '" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
                        sorgu = sorgu & " '" & Date.Now.ToShortTimeString & "' AS a_mtime;"

                        If eyaz.eyazdll4.SQL_KOS(sorgu) = True Then

                            'TERS İŞLEM KAYIT
                            Dim kt As New eyaz.eyazdll4.TERS_ISLEM
                            kt.T03_T_ID = C_ID
                            If CSTUR.Text = "ÇG" Then
                                kt.T04_ISLEM_NO = "ÇTA-" & fis_id
                                kt.T05_BELGE_NO = "ÇTA-" & fis_id
                            End If
                            If CSTUR.Text = "SG" Then
                                kt.T04_ISLEM_NO = "STA-" & fis_id
                                kt.T05_BELGE_NO = "STA-" & fis_id
                            End If

                            kt.T06_REF_ID = C_ID
                            kt.T07_TARIH = Ttextbox3.TextBox1.Text
                            ' This case chooses the text by the first letter of CSTUR. For ÇG and
                            ' SG that gives the same result as the full match used elsewhere.
                            If Mid(CSTUR.Text, 1, 1) = "Ç" Then
                                kt.T08_ACK = eyaz.eyazdll4.TIRNAK_TEM("Vade:" & Label19.Text & " PNo:" & CPNO.Text & " (ÇTA) ") & Label21.Text
                            End If
                            If Mid(CSTUR.Text, 1, 1) = "S" Then
                                kt.T08_ACK = eyaz.eyazdll4.TIRNAK_TEM("Vade:" & Label19.Text & " PNo:" & CPNO.Text & " (STA) ") & Label21.Text
                            End If

                            kt.T09_MEBLA = Val(eyaz.eyazdll4.V_SIL(Label22.Text))
                            kt.T10_YER = "BANKA"
                            kt.T11_YER_ID = fis_id
                            kt.T12_YER_TUR = fis_turu

                            ' After a successful save, bank x1 gets B+ and the account side A+ for
                            ' an incoming row.
                            If kt.EKLE(fis_turu) = True Then

                                'TERS İŞLEM KAYIT
                                If gc1 = "G" Then
                                    'Kasada güncelleme izlenmeli
                                    eyaz.eyazdll4.BG.cari_guncelle(C_ID, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "A+")
                                    eyaz.eyazdll4.BG.banka_guncelle(x1, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "B+")

                                End If
                                If gc1 = "C" Then
                                    eyaz.eyazdll4.BG.cari_guncelle(C_ID, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "B+")
                                    eyaz.eyazdll4.BG.banka_guncelle(x1, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "A+")
                                End If
                                'TERS İŞLEM KAYIT BİTİŞ

                            End If
                        Else
                            Exit Sub
                        End If

                        sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay"
                        sorgu = sorgu & " SET "
                        sorgu = sorgu & " a_odurum = '" & eyaz.eyazdll4.TIRNAK_TEM(Label11.Text) & "', "
                        sorgu = sorgu & " a_durum = '" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox4.Text) & "', "
                        sorgu = sorgu & " a_tahtur = " & fis_turu & ", "
                        sorgu = sorgu & " a_tahid = " & fis_id & " "
                        sorgu = sorgu & " WHERE (a_masterid = " & Val(SCID.Text) & ") AND (a_id = " & Val(CSNO.Text) & ") AND (a_tur = '" & eyaz.eyazdll4.TIRNAK_TEM(CSTUR.Text) & "')"

                        If eyaz.eyazdll4.SQL_KOS(sorgu, False) = True Then

                            'ÇEK SENET GÜZERGAHI EKLEME
                            cek_seyir.C_TUR = CSTUR.Text
                            cek_seyir.C_MASTERID = Val(SCID.Text)
                            cek_seyir.C_ID = Val(CSNO.Text)
                            cek_seyir.C_DURUM = ComboBox4.Text
                            cek_seyir.C_TARIH = Ttextbox3.TextBox1.Text
                            cek_seyir.C_ACIKLAMA = ComboBox5.Text & " / " & HL_LISTE1.T_Kod.Text & " / " & HL_LISTE1.T_Adi.Text
                            cek_seyir.EKLE_cek_seyir()

                        End If
                    ' The outgoing bank row is type 28 with gc1 'C'.
                    Case "ÇÇC", "SÇC"
                        fis_turu = 28
                        gc1 = "C"
                        'EKLEME
                        fis_id = eyaz.eyazdll4.TSAY.MAX_FIS_BANKA(fis_turu, 1)
                        C_ID = -1 'elektronik fatura ise ek ref_id


                        'NAKİT ÇIKIŞ
                        sorgu = ""
                        sorgu = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_banka_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
                        sorgu = sorgu & " SELECT "
                        sorgu = sorgu & " " & fis_turu & " AS a_tur, "
                        sorgu = sorgu & " " & fis_id & " AS a_id, "
                        sorgu = sorgu & " '" & gc1 & "' AS a_gc, "
                        sorgu = sorgu & " " & x1 & " AS a_banka_id, "
                        If CSTUR.Text = "ÇÇC" Then
                            sorgu = sorgu & " 'ÇTE-" & fis_id & "' AS a_islemno, "
                            sorgu = sorgu & " 'ÇTE-" & fis_id & "' AS a_belgeno, "
                        End If
                        If CSTUR.Text = "SÇC" Then
                            sorgu = sorgu & " 'STE-" & fis_id & "' AS a_islemno, "
                            sorgu = sorgu & " 'STE-" & fis_id & "' AS a_belgeno, "
                        End If

                        sorgu = sorgu & "  " & C_ID & "  AS a_ref_id, "
                        sorgu = sorgu & " '" & eyaz.eyazdll4.TTAR.TR2UK(Ttextbox3.TextBox1.Text).ToString & "' AS a_tarih, "
                        If CSTUR.Text = "ÇÇC" Then
                            sorgu = sorgu & " '" & eyaz.eyazdll4.TIRNAK_TEM("Vade:" & Label19.Text & " PNo:" & CPNO.Text & " (ÇTE) ") & eyaz.eyazdll4.TIRNAK_TEM(Label21.Text) & "' AS a_ack, "
                        End If
                        If CSTUR.Text = "SÇC" Then
                            sorgu = sorgu & " '" & eyaz.eyazdll4.TIRNAK_TEM("Vade:" & Label19.Text & " PNo:" & CPNO.Text & " (STE) ") & eyaz.eyazdll4.TIRNAK_TEM(Label21.Text) & "' AS a_ack, "
                        End If

                        sorgu = sorgu & " " & Val(eyaz.eyazdll4.V_SIL(Label22.Text)) & " AS a_mebla, "
                        sorgu = sorgu & " 'BANKA' AS a_yer, "
                        sorgu = sorgu & " " & fis_turu & " AS a_yertur, "
                        sorgu = sorgu & " " & fis_id & " AS a_yerid, "
                        sorgu = sorgu & " '" & eyaz.eyazdll4.KUL.KOD & "' AS a_cuser, "
                        sorgu = sorgu & " '" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
                        sorgu = sorgu & " '" & Date.Now.ToShortTimeString & "' AS a_ctime, "
                        sorgu = sorgu & " '" & eyaz.eyazdll4.KUL.KOD & "' AS a_muser, "
                        sorgu = sorgu & " '" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
                        sorgu = sorgu & " '" & Date.Now.ToShortTimeString & "' AS a_mtime;"

                        ' As in the other cases, a failed insert leaves at once, before the status
                        ' update.
                        If eyaz.eyazdll4.SQL_KOS(sorgu) = True Then

                            'TERS İŞLEM KAYIT
                            Dim kt As New eyaz.eyazdll4.TERS_ISLEM
                            kt.T03_T_ID = C_ID
                            If CSTUR.Text = "ÇÇC" Then
                                kt.T04_ISLEM_NO = "ÇTE-" & fis_id
                                kt.T05_BELGE_NO = "ÇTE-" & fis_id
                            End If
                            If CSTUR.Text = "SÇC" Then
                                kt.T04_ISLEM_NO = "STE-" & fis_id
                                kt.T05_BELGE_NO = "STE-" & fis_id
                            End If

                            kt.T06_REF_ID = C_ID
                            kt.T07_TARIH = Ttextbox3.TextBox1.Text
                            If CSTUR.Text = "ÇÇC" Then
                                kt.T08_ACK = eyaz.eyazdll4.TIRNAK_TEM("Vade:" & Label19.Text & " PNo:" & CPNO.Text & " (ÇTE) ") & Label21.Text
                            End If
                            If CSTUR.Text = "SÇC" Then
                                kt.T08_ACK = eyaz.eyazdll4.TIRNAK_TEM("Vade:" & Label19.Text & " PNo:" & CPNO.Text & " (STE) ") & Label21.Text
                            End If

                            kt.T09_MEBLA = Val(eyaz.eyazdll4.V_SIL(Label22.Text))
                            kt.T10_YER = "BANKA"
                            kt.T11_YER_ID = fis_id
                            kt.T12_YER_TUR = fis_turu

                            ' For the outgoing bank row, the account side gets B+ and bank x1 gets
                            ' A+.
                            If kt.EKLE(fis_turu) = True Then

                                'TERS İŞLEM KAYIT
                                If gc1 = "G" Then
                                    'Kasada güncelleme izlenmeli
                                    eyaz.eyazdll4.BG.cari_guncelle(C_ID, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "A+")
                                    eyaz.eyazdll4.BG.banka_guncelle(x1, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "B+")

                                End If
                                If gc1 = "C" Then
                                    eyaz.eyazdll4.BG.cari_guncelle(C_ID, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "B+")
                                    eyaz.eyazdll4.BG.banka_guncelle(x1, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "A+")
                                End If
                                'TERS İŞLEM KAYIT BİTİŞ

                            End If
                        Else
                            Exit Sub
                        End If

                        ' Writes type 28 and fis_id as the link, which the undo's 27/28 test
                        ' recognises.
                        sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay"
                        sorgu = sorgu & " SET "
                        sorgu = sorgu & " a_odurum = '" & eyaz.eyazdll4.TIRNAK_TEM(Label11.Text) & "', "
                        sorgu = sorgu & " a_durum = '" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox4.Text) & "', "
                        sorgu = sorgu & " a_tahtur = " & fis_turu & ", "
                        sorgu = sorgu & " a_tahid = " & fis_id & " "
                        sorgu = sorgu & " WHERE (a_masterid = " & Val(SCID.Text) & ") AND (a_id = " & Val(CSNO.Text) & ") AND (a_tur = '" & eyaz.eyazdll4.TIRNAK_TEM(CSTUR.Text) & "')"

                        If eyaz.eyazdll4.SQL_KOS(sorgu, False) = True Then

                            'ÇEK SENET GÜZERGAHI EKLEME
                            cek_seyir.C_TUR = CSTUR.Text
                            cek_seyir.C_MASTERID = Val(SCID.Text)
                            cek_seyir.C_ID = Val(CSNO.Text)
                            cek_seyir.C_DURUM = ComboBox4.Text
                            cek_seyir.C_TARIH = Ttextbox3.TextBox1.Text
                            cek_seyir.C_ACIKLAMA = ComboBox5.Text & " / " & HL_LISTE1.T_Kod.Text & " / " & HL_LISTE1.T_Adi.Text
                            cek_seyir.EKLE_cek_seyir()

                        End If
                End Select


            End If


        End If


        'ÖNCEKİ DURUM DÖN İŞLEMLERİ BĞLNGÇ

        If ComboBox4.Text = "Önceki Duruma Dön" Then

            ' The undo starts here. The slip lookup runs again because, at this point, x1 comes
            ' from HL_LISTE1 unless the status being left was Banka Tahsil or Banka Teminat.
            sorgu = "SELECT  det.a_xtur, det.a_xmasterid, det.a_xid, mas.a_bnkid, mas.a_bloke"
            sorgu = sorgu & " FROM  "
            sorgu = sorgu & " " & eyaz.eyazdll4.KUL.tfrm & "bnkbordrodetay AS det INNER JOIN"
            sorgu = sorgu & " " & eyaz.eyazdll4.KUL.tfrm & "bnkbordro AS mas ON det.a_tur = mas.a_tur AND det.a_id = mas.a_id"
            sorgu = sorgu & " WHERE (det.a_xtur = N'" & eyaz.eyazdll4.TIRNAK_TEM(CSTUR.Text) & "') AND (det.a_xmasterid = " & Val(SCID.Text) & ") AND (det.a_xid = " & Val(CSNO.Text) & ")"
            TB4 = eyaz.eyazdll4.SQL_TABLO(sorgu, "T", False, False, False)
            x1 = eyaz.eyazdll4.NULN(TB4, 0, "a_bnkid")

            ' Undoes a bank collection or bounce. It deletes the 'ÇSBORDRO' cash row found by
            ' BankaTahsil and TB2's a_tahtur/a_tahid. B- is applied to the slip's bank only when
            ' that delete succeeds and a collection is undone; a bounce put nothing in the bank.
            If Label11.Text = "Bankada Tahsil Edildi" Or Label11.Text = "Bankada Karşılıksız" Then

                ' BankaTahsil is recomputed from CSTUR with the same 77/79 mapping the collection
                ' used, since the DELETE filters on it.
                If CSTUR.Text = "ÇG" Then
                    BankaTahsil = 77 'ÇEK

                End If
                If CSTUR.Text = "SG" Then
                    BankaTahsil = 79 'SENET
                End If

                sorgu = ""
                sorgu = "DELETE " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                sorgu = sorgu & " Where "
                sorgu = sorgu & "     a_tur = " & BankaTahsil & " "
                sorgu = sorgu & " AND a_yer = 'ÇSBORDRO' "
                ' a_tahtur and a_tahid in TB2 were set to BankaTahsil and pB_ID by the bank
                ' collection, so they match the row's a_yertur and a_yerid.
                sorgu = sorgu & " AND a_yertur = " & eyaz.eyazdll4.NULN(TB2, 0, "a_tahtur") & " "
                sorgu = sorgu & " AND a_yerid  = " & eyaz.eyazdll4.NULN(TB2, 0, "a_tahid") & " "

                ' And is used rather than AndAlso, so SQL_KOS runs for both bank statuses. For a
                ' bounce the delete still runs, but the balance is left alone.
                If eyaz.eyazdll4.SQL_KOS(sorgu) = True And Label11.Text = "Bankada Tahsil Edildi" Then
                    'TAHSİL EDİLDİM GERİ AL
                    eyaz.eyazdll4.BG.banka_guncelle(x1, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "B-")

                End If

                sorgu = ""
                sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay"
                sorgu = sorgu & " SET "
                ' a_odurum takes the status being left. a_durum returns to the old a_odurum when
                ' the slip's a_bloke is 1, and to Portföyde otherwise. For example, with a_odurum
                ' Banka Tahsil and a_bloke 1, Bankada Tahsil Edildi goes back to Banka Tahsil.
                sorgu = sorgu & " a_odurum = '" & eyaz.eyazdll4.TIRNAK_TEM(eyaz.eyazdll4.NULA(TB2, 0, "a_durum")) & "', "
                If eyaz.eyazdll4.NULN(TB4, 0, "a_bloke") = 1 Then
                    sorgu = sorgu & " a_durum = '" & eyaz.eyazdll4.TIRNAK_TEM(eyaz.eyazdll4.NULA(TB2, 0, "a_odurum")) & "', "
                Else
                    sorgu = sorgu & " a_durum = 'Portföyde', "
                End If

                ' The collection link on the document is reset to 0.
                sorgu = sorgu & " a_tahtur = " & 0 & ", "
                sorgu = sorgu & " a_tahid = " & 0 & " "
                sorgu = sorgu & " WHERE (a_masterid = " & Val(SCID.Text) & ") AND (a_id = " & Val(CSNO.Text) & ") AND (a_tur = '" & eyaz.eyazdll4.TIRNAK_TEM(CSTUR.Text) & "')"

                If eyaz.eyazdll4.SQL_KOS(sorgu, False) = True Then
                    'ÇEK SENET GÜZERGAHI EKLEME

                    cek_seyir.C_TUR = CSTUR.Text
                    cek_seyir.C_MASTERID = Val(SCID.Text)
                    cek_seyir.C_ID = Val(CSNO.Text)
                    ' The route records TB2's old a_odurum as the status, even when a_durum was
                    ' set to Portföyde above.
                    cek_seyir.C_DURUM = eyaz.eyazdll4.NULA(TB2, 0, "a_odurum")
                    cek_seyir.C_TARIH = Ttextbox3.TextBox1.Text
                    cek_seyir.C_ACIKLAMA = ComboBox5.Text & " / " & HL_LISTE1.T_Kod.Text & " / " & HL_LISTE1.T_Adi.Text
                    cek_seyir.EKLE_cek_seyir()

                End If


                ' The message and exit follow whatever the delete and the update returned.
                eyaz.eyazdll4.SORU("Bilgi", "Evrak durumu değiştirildi", "T")
                GB1.Visible = False
                TextBox2.Focus()
                'BUTON TIKLAT
                Button1_Click(sender, e)
                Exit Sub
            End If

            'portföye iade alındığında diğer evrak üzerinde değişim yok
            If Label11.Text = "Pörtföye İade" Then

                ' TB2 does not include the return link, so a_iadetur and a_iadeid are read
                ' separately.
                sorgu = ""
                sorgu = "SELECT a_iadetur, a_iadeid "
                sorgu = sorgu & " From  " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay"
                sorgu = sorgu & " WHERE (a_masterid = " & Val(SCID.Text) & ") AND (a_id = " & Val(CSNO.Text) & ") AND (a_tur = '" & eyaz.eyazdll4.TIRNAK_TEM(CSTUR.Text) & "')"

                TB3 = eyaz.eyazdll4.SQL_TABLO(sorgu, "veri", False, False, False)


                'Pörtföye iade işlemi iptal edilen evrak eski cariye aktarılıyor
                sorgu = ""
                sorgu = "DELETE "
                sorgu = sorgu & " FROM " & eyaz.eyazdll4.KUL.tper & "nakitgc "
                ' Deletes the row the portfolio return wrote, found by its type and number.
                sorgu = sorgu & " WHERE a_tur=" & eyaz.eyazdll4.NULN(TB3, 0, "a_iadetur") & " AND a_id=" & eyaz.eyazdll4.NULN(TB3, 0, "a_iadeid") & ";"
                If eyaz.eyazdll4.SQL_KOS(sorgu) = True Then

                    ' The reversal passes the amount times -1 with the same 'B-' code: a return of
                    ' 500 applied B- 500, and this applies B- -500.
                    eyaz.eyazdll4.BG.cari_guncelle(cari_id, Val(eyaz.eyazdll4.V_SIL(Label22.Text)) * -1, "B-")

                    ' a_odurum becomes Pörtföye İade and a_durum Kendimizin, and the return link
                    ' is reset to 0.
                    sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay"
                    sorgu = sorgu & " SET "
                    sorgu = sorgu & " a_odurum = '" & eyaz.eyazdll4.TIRNAK_TEM(Label11.Text) & "', "
                    sorgu = sorgu & " a_durum = 'Kendimizin', "
                    sorgu = sorgu & " a_iadetur = " & 0 & ", "
                    sorgu = sorgu & " a_iadeid = " & 0 & " "
                    sorgu = sorgu & " WHERE (a_masterid = " & Val(SCID.Text) & ") AND (a_id = " & Val(CSNO.Text) & ") AND (a_tur = '" & eyaz.eyazdll4.TIRNAK_TEM(CSTUR.Text) & "')"
                    If eyaz.eyazdll4.SQL_KOS(sorgu, False) = True Then
                        'ÇEK SENET GÜZERGAHI EKLEME
                        cek_seyir.C_TUR = CSTUR.Text
                        cek_seyir.C_MASTERID = Val(SCID.Text)
                        cek_seyir.C_ID = Val(CSNO.Text)
                        ' This route entry uses fixed texts rather than the combo values.
                        cek_seyir.C_DURUM = "Kendimizin"
                        cek_seyir.C_TARIH = Ttextbox3.TextBox1.Text
                        cek_seyir.C_ACIKLAMA = "Pörtföye İade den Müşteriye"
                        cek_seyir.EKLE_cek_seyir()
                    End If

                End If


                ' The message and exit follow even when the delete failed, in which case no
                ' balance or status was changed.
                eyaz.eyazdll4.SORU("Bilgi", "Evrak durumu değiştirildi", "T")
                GB1.Visible = False
                TextBox2.Focus()
                'BUTON TIKLAT
                Button1_Click(sender, e)
                Exit Sub

            End If


            'Müşteriye iade alındığında diğer evrak üzerinde değişim yok
            If Label11.Text = "Müşteriye İade" Or Label11.Text = "Karşılıksız" Then

                sorgu = ""
                sorgu = "SELECT a_iadetur, a_iadeid "
                sorgu = sorgu & " From  " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay"
                sorgu = sorgu & " WHERE (a_masterid = " & Val(SCID.Text) & ") AND (a_id = " & Val(CSNO.Text) & ") AND (a_tur = '" & eyaz.eyazdll4.TIRNAK_TEM(CSTUR.Text) & "')"

                ' The same separate lookup of the return link is used for undoing a customer
                ' return or a bounce.
                TB3 = eyaz.eyazdll4.SQL_TABLO(sorgu, "veri", False, False, False)

                'Pörtföye iade işlemi iptal edilen evrak eski cariye aktarılıyor
                sorgu = ""
                sorgu = "DELETE "
                sorgu = sorgu & " FROM " & eyaz.eyazdll4.KUL.tper & "nakitgc "
                sorgu = sorgu & " WHERE a_tur=" & eyaz.eyazdll4.NULN(TB3, 0, "a_iadetur") & " AND a_id=" & eyaz.eyazdll4.NULN(TB3, 0, "a_iadeid") & ";"
                ' When the delete succeeds, the account reversal uses 'A-' with the negated
                ' amount, matching the forward 'A-' call, and the document goes back to Portföyde.
                If eyaz.eyazdll4.SQL_KOS(sorgu) = True Then
                    'pörtföy iadesinin sildikten sonra bordro üzerindeki işaretlerden kaldırır

                    eyaz.eyazdll4.BG.cari_guncelle(cari_id, Val(eyaz.eyazdll4.V_SIL(Label22.Text)) * -1, "A-")

                    sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay"
                    sorgu = sorgu & " SET "
                    sorgu = sorgu & " a_odurum = '" & eyaz.eyazdll4.TIRNAK_TEM(Label11.Text) & "', "
                    sorgu = sorgu & " a_durum = 'Portföyde', "
                    sorgu = sorgu & " a_iadetur = " & 0 & ", "
                    sorgu = sorgu & " a_iadeid = " & 0 & " "
                    sorgu = sorgu & " WHERE (a_masterid = " & Val(SCID.Text) & ") AND (a_id = " & Val(CSNO.Text) & ") AND (a_tur = '" & eyaz.eyazdll4.TIRNAK_TEM(CSTUR.Text) & "')"
                    If eyaz.eyazdll4.SQL_KOS(sorgu, False) = True Then
                        'ÇEK SENET GÜZERGAHI EKLEME
                        cek_seyir.C_TUR = CSTUR.Text
                        cek_seyir.C_MASTERID = Val(SCID.Text)
                        cek_seyir.C_ID = Val(CSNO.Text)
                        ' The route status is the fixed Portföyde text, matching the a_durum just
                        ' written.
                        cek_seyir.C_DURUM = "Portföyde"
                        cek_seyir.C_TARIH = Ttextbox3.TextBox1.Text
                        cek_seyir.C_ACIKLAMA = "Müşteriden Pörtföye İade"
                        cek_seyir.EKLE_cek_seyir()
                    End If

                End If
                eyaz.eyazdll4.SORU("Bilgi", "Evrak durumu değiştirildi", "T")
                GB1.Visible = False
                TextBox2.Focus()
                'BUTON TIKLAT
                Button1_Click(sender, e)
                Exit Sub

            End If

            'Kısmi Elden Tahsilat
            Dim TB14 As New DataTable

            ' The rest of the undo handles kasa and bank collections and payments. TB14 lists the
            ' nakitgc rows whose a_yertur/a_yerid equal the document's link; for rows written by
            ' the kasa and bank cases this is the linked row itself, and only the first row is
            ' kept.
            sorgu = ""
            sorgu = "select a_tur, a_id"
            sorgu = sorgu & " from " & eyaz.eyazdll4.KUL.tper & "nakitgc"
            sorgu = sorgu & " where a_yertur = " & eyaz.eyazdll4.NULN(TB2, 0, "a_tahtur") & " and a_yerid = " & eyaz.eyazdll4.NULN(TB2, 0, "a_tahid") & ""
            TB14 = eyaz.eyazdll4.SQL_TABLO(sorgu, "T", False, False, False)
            Dim fis_turu2 As Long
            Dim fis_id2 As Long
            'diğer uygulamalardan olabilir
            'bordro uzerinden önceki durum dönde tespit edildi

            If TB14.Rows.Count <> 0 Then
                fis_turu2 = eyaz.eyazdll4.NULN(TB14, 0, "a_tur")
                fis_id2 = eyaz.eyazdll4.NULN(TB14, 0, "a_id")

            End If

            ' C_ID is -1 again, so both cari_guncelle calls in this undo receive -1 as the account
            ' id, as the forward collection did.
            C_ID = -1
            ' kSTUR is read from the tper-prefixed maxid table for the linked type and trimmed.
            ' 'G' and 'C' select the reversal below; any other value skips the balance changes,
            ' while the deletes still run.
            Dim kSTUR As String = Trim(eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tper & "maxid", "a_id", "a_gc", eyaz.eyazdll4.NULN(TB2, 0, "a_tahtur")))

            'HÜC-Q1
            sorgu = ""
            ' TB5 supplies the kasa and bank ids stored on the linked row, so the balances are
            ' reversed on the account first used rather than on the current HL_LISTE1 choice.
            sorgu = "SELECT a_tur, a_id, a_kasa_id, a_banka_id"
            sorgu = sorgu & " FROM " & eyaz.eyazdll4.KUL.tper & "nakitgc"
            sorgu = sorgu & " WHERE (a_tur = " & eyaz.eyazdll4.NULN(TB2, 0, "a_tahtur") & ") AND (a_id = " & eyaz.eyazdll4.NULN(TB2, 0, "a_tahid") & ")"
            TB5 = eyaz.eyazdll4.SQL_TABLO(sorgu, "T", False, False, False)

            ' An incoming row is reversed with A- for the account side and B- for the kasa (types
            ' 29 and 30) or the bank (types 27 and 28). This is the opposite of the A+/B+ pair
            ' applied when the row was written.
            If kSTUR = "G" Then
                ''cari güncelleme izlenmeli, tahsilat geri alındığı için cari hesap kartında geri alınmalı
                eyaz.eyazdll4.BG.cari_guncelle(C_ID, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "A-")

                If eyaz.eyazdll4.NULN(TB2, 0, "a_tahtur") = 29 Or eyaz.eyazdll4.NULN(TB2, 0, "a_tahtur") = 30 Then
                    ''kasa güncelleme izlenmeli
                    x1 = eyaz.eyazdll4.NULN(TB5, 0, "a_kasa_id")
                    eyaz.eyazdll4.BG.kasa_guncelle(x1, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "B-")

                End If

                If eyaz.eyazdll4.NULN(TB2, 0, "a_tahtur") = 27 Or eyaz.eyazdll4.NULN(TB2, 0, "a_tahtur") = 28 Then
                    'banka güncelleme izlenmeli
                    x1 = eyaz.eyazdll4.NULN(TB5, 0, "a_banka_id")
                    eyaz.eyazdll4.BG.banka_guncelle(x1, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "B-")

                End If
            End If
            ' An outgoing row is reversed with B- for the account side and A- for the kasa or
            ' bank.
            If kSTUR = "C" Then
                ''cari güncelleme izlenmeli
                eyaz.eyazdll4.BG.cari_guncelle(C_ID, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "B-")
                If eyaz.eyazdll4.NULN(TB2, 0, "a_tahtur") = 29 Or eyaz.eyazdll4.NULN(TB2, 0, "a_tahtur") = 30 Then

                    'kasa güncelleme izlenmeli
                    x1 = eyaz.eyazdll4.NULN(TB5, 0, "a_kasa_id")
                    eyaz.eyazdll4.BG.kasa_guncelle(x1, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "A-")

                End If

                If eyaz.eyazdll4.NULN(TB2, 0, "a_tahtur") = 27 Or eyaz.eyazdll4.NULN(TB2, 0, "a_tahtur") = 28 Then
                    'banka güncelleme izlenmeli
                    x1 = eyaz.eyazdll4.NULN(TB5, 0, "a_banka_id")
                    eyaz.eyazdll4.BG.banka_guncelle(x1, Val(eyaz.eyazdll4.V_SIL(Label22.Text)), "A-")

                End If
            End If

            ' The balances are already reversed before this delete runs, and nothing here restores
            ' them if it fails.
            sorgu = ""
            sorgu = "DELETE "
            sorgu = sorgu & " FROM " & eyaz.eyazdll4.KUL.tper & "nakitgc "
            sorgu = sorgu & " WHERE a_tur=" & eyaz.eyazdll4.NULN(TB2, 0, "a_tahtur") & " AND a_id=" & eyaz.eyazdll4.NULN(TB2, 0, "a_tahid") & ";"

            If eyaz.eyazdll4.SQL_KOS(sorgu) = True Then

                'tahsilatın geri alınan evrakın nakit girişi silinsin.
                sorgu = ""
                ' The second delete targets the pair read into TB14; its result is not acted on.
                sorgu = "DELETE "
                sorgu = sorgu & " FROM " & eyaz.eyazdll4.KUL.tper & "nakitgc "
                sorgu = sorgu & " WHERE a_tur=" & fis_turu2 & " AND a_id=" & fis_id2 & ";"

                If eyaz.eyazdll4.SQL_KOS(sorgu) = True Then

                End If
            End If
            'HÜC-Q1

            sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "bordrodetay"
            ' a_odurum and a_durum trade values. A document at Tahsil Edildi with a_odurum
            ' Portföyde ends with a_durum Portföyde and a_odurum Tahsil Edildi, and the link is
            ' reset to 0.
            sorgu = sorgu & " SET "
            sorgu = sorgu & " a_odurum = '" & eyaz.eyazdll4.TIRNAK_TEM(eyaz.eyazdll4.NULA(TB2, 0, "a_durum")) & "', "
            sorgu = sorgu & " a_durum = '" & eyaz.eyazdll4.TIRNAK_TEM(eyaz.eyazdll4.NULA(TB2, 0, "a_odurum")) & "', "
            sorgu = sorgu & " a_tahtur = " & 0 & ", "
            sorgu = sorgu & " a_tahid = " & 0 & " "
            sorgu = sorgu & " WHERE (a_masterid = " & Val(SCID.Text) & ") AND (a_id = " & Val(CSNO.Text) & ") AND (a_tur = '" & eyaz.eyazdll4.TIRNAK_TEM(CSTUR.Text) & "')"

            If eyaz.eyazdll4.SQL_KOS(sorgu, False) = True Then
                'ÇEK SENET GÜZERGAHI EKLEME
                cek_seyir.C_TUR = CSTUR.Text
                cek_seyir.C_MASTERID = Val(SCID.Text)
                cek_seyir.C_ID = Val(CSNO.Text)
                ' The route status is the restored status, read from TB2.
                cek_seyir.C_DURUM = eyaz.eyazdll4.NULA(TB2, 0, "a_odurum")
                cek_seyir.C_TARIH = Ttextbox3.TextBox1.Text
                cek_seyir.C_ACIKLAMA = ComboBox5.Text & " / " & HL_LISTE1.T_Kod.Text & " / " & HL_LISTE1.T_Adi.Text
                cek_seyir.EKLE_cek_seyir()
            End If
        End If

        ' This is the shared ending for the kasa and bank cases and for the last undo; the message
        ' shows whenever control arrives here.
        eyaz.eyazdll4.SORU("Bilgi", "Evrak durumu değiştirildi", "T")
        GB1.Visible = False
        TextBox2.Focus()
        'BUTON TIKLAT
        Button1_Click(sender, e)

    End Sub

End Class
