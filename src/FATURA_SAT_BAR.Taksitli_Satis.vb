' Sets up instalments for the invoice currently on this form. It first checks the type tag, the
' operation number box and whether Button7 is disabled, then takes one of two paths. For type tags
' 12 or 13 it writes one negative reverse row into caritaksit and passes the same amount to
' genel.Taksit_Ters_Tutar_Ekle. Otherwise it opens the TAKSIT dialog, filled from this form's
' controls. Both paths look up caritaksit by the type tag and K_ID, and every failed check shows a
' SORU message and moves focus back.
Imports System.Data
Imports eyaz.eyazdll4
Imports EyazWorks
Imports System.Net.Mail
Imports System.Math
Imports System.Data.SqlClient
Imports FastReport
Partial Public Class FATURA_SAT_BAR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each failed check shows a message and stops. The routine treats a disabled Button7 as its
    ''' sign that the sale is confirmed, so that state must be set before this is called.
    ''' </summary>
    Public Sub HIZ_TAKSITLISATIS()

        Dim sql_c As String = ""

        Dim dt1 As New DataTable
        Dim dt2 As New DataTable


        ' Type tag 75 is refused before any other check or any database access.
        If Val(FTUR.Tag) = 75 Then
            eyaz.eyazdll4.SORU("Uyarı", "Ön Satış Faturası Taksitlendirilemez.", "T")
            TextBox9.Focus()
        Else


            If Trim(TextBox7.Text) = "" Then
                eyaz.eyazdll4.SORU("Uyarı", "İşlem nosu boş olamaz.", "T")
                TextBox7.Focus()

            Else
                ' If Button7 is still enabled, the sale counts as unconfirmed and the routine ends
                ' with the message in the final Else branch.
                If Button7.Enabled = False Then

                    If Val(FTUR.Tag) = 12 Or Val(FTUR.Tag) = 13 Then
                        sql_c = ""
                        sql_c = "SELECT   a_cari_id, a_tur, a_id, a_tarih, a_tutar, a_taksay, a_taktut"
                        sql_c = sql_c & " FROM " & KUL.tfrm & "caritaksit"
                        ' The key includes the account id from TextBox19.Tag, so the same document
                        ' id under another account does not match.
                        sql_c = sql_c & " WHERE (a_cari_id = " & Val(TextBox19.Tag) & ") AND (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                        dt1 = eyaz.eyazdll4.SQL_TABLO(sql_c, "T", False, False, False)

                        ' A row is inserted only when none exists yet. An existing row means the
                        ' return has already been spread into instalments, which prevents a
                        ' duplicate.
                        If dt1.Rows.Count = 0 Then
                            If eyaz.eyazdll4.MKUTU("Taksit Yapılandırma Ters Hareketi İşlensin mi ? ", "HE", "Uyarı") = XL_Evet Then
                                sql_c = ""
                                sql_c = "INSERT INTO " & KUL.tfrm & "caritaksit (a_cari_id, a_tur, a_id, a_tarih, a_tutar, a_taksay, a_taktut)"
                                sql_c = sql_c & " VALUES "
                                sql_c = sql_c & " ( "
                                sql_c = sql_c & " " & Val(TextBox19.Tag) & ", "
                                sql_c = sql_c & " " & Val(FTUR.Tag) & ", "
                                sql_c = sql_c & " " & Val(K_ID.Text) & ", "
                                sql_c = sql_c & " N'" & eyaz.eyazdll4.TTAR.TR2UK(TextBox5.Text) & "', "
                                ' The Label5 text goes through V_SIL, is parsed with Val and is
                                ' negated. For example, a total of 1500 gives -1500 for both
                                ' a_tutar and a_taktut, with a_taksay of 1, so the whole amount is
                                ' one reversing instalment.
                                sql_c = sql_c & " " & (Val(V_SIL(Label5.Text)) * -1) & ", "
                                sql_c = sql_c & " " & 1 & ", "
                                sql_c = sql_c & " " & Val(V_SIL(Label5.Text)) * -1 & " "
                                sql_c = sql_c & " ) "
                                eyaz.eyazdll4.SQL_KOS(sql_c, False)
                                ' This passes the same negated amount and date as the row just
                                ' written by SQL_KOS.
                                Call genel.Taksit_Ters_Tutar_Ekle(Val(FTUR.Tag), Val(K_ID.Text), Val(TextBox19.Tag), (Val(V_SIL(Label5.Text)) * -1), TextBox5.Text)
                            End If
                        Else
                            eyaz.eyazdll4.SORU("Uyarı", "Bu İade Zaten Taksitlere Yansıtılmış.", "T")
                            Exit Sub
                        End If
                    Else

                        sql_c = ""
                        sql_c = "SELECT a_tur, a_id, a_cari_id, a_tarih, a_tutar, a_taksay, a_taktut"
                        sql_c = sql_c & " FROM " & KUL.tfrm & "caritaksit"
                        ' Unlike the 12/13 lookup, this one ignores the account id.
                        sql_c = sql_c & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                        dt1 = eyaz.eyazdll4.SQL_TABLO(sql_c, "T", False, False, False)

                        ' A caritaksit row with no matching takdet row is treated as a
                        ' restructured plan, and the dialog is blocked. With no caritaksit row at
                        ' all, the dialog opens for a new plan.
                        If dt1.Rows.Count <> 0 Then
                            sql_c = "SELECT a_tur, a_id"
                            sql_c = sql_c & " FROM " & KUL.tper & "takdet"
                            sql_c = sql_c & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                            dt2 = eyaz.eyazdll4.SQL_TABLO(sql_c, "T", False, False, False)
                            If dt2.Rows.Count = 0 Then
                                eyaz.eyazdll4.SORU("Uyarı", "Belge Taksitleri Yeniden Yapılandırılmış. Taksit planına girilemez.", "T")
                                TextBox9.Focus()
                                Exit Sub
                            End If


                        End If
                        ' The dialog gets the document number as display text and the internal id
                        ' in K_ID.Tag, the account name and id, the date for both date boxes and
                        ' EV_TARIH, and Label5's total as L_BORC_TOPLAMI.
                        Dim _Taksit As New TAKSIT
                        _Taksit.EV_TARIH = TextBox5.Text
                        _Taksit.TbTarih1.TextBox1.Text = TextBox5.Text
                        _Taksit.K_ID.Text = TextBox7.Text
                        _Taksit.K_ID.Tag = K_ID.Text
                        _Taksit.FTUR.Text = FTUR.Text
                        _Taksit.FTUR.Tag = FTUR.Tag
                        _Taksit.Label3.Text = TextBox19.Text
                        _Taksit.Label3.Tag = TextBox19.Tag
                        _Taksit.Label5.Text = Label27.Text
                        _Taksit.L_BORC_TOPLAMI.Text = Label5.Text
                        _Taksit.BELGENO = TextBox7.Text
                        _Taksit.TbTarih2.TextBox1.Text = TextBox5.Text
                        _Taksit.LBL_SUBEID.Text = KUL.ID_SUBE

                        ' ShowDialog blocks until the dialog closes. A form shown modally is not
                        ' disposed when it closes, hence the explicit Dispose.
                        _Taksit.ShowDialog()
                        _Taksit.Dispose()
                        TextBox9.Focus()
                    End If
                Else
                    eyaz.eyazdll4.SORU("Uyarı", "Onaylanmamış satış taksitlendirilemez.", "T")
                    TextBox9.Focus()
                    Exit Sub
                End If
            End If
        End If

    End Sub
End Class
