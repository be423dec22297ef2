' Lets the user pick a current account and opens an instalment plan for the displayed sales
' document. Button1_Click fills TextBox14 from a selection dialog and then reloads through
' HOK6_Yukle. HIZ_TAKSITLISATIS runs a chain of guards. For FTUR.Tag 12 or 13 it records a single
' reversing instalment row in caritaksit. For other types it works out the still-open amount from
' faturakapat and hands it, with the form's fields, to a TAKSIT dialog.
Imports eyaz.eyazdll4

Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim NEWCRD As New CARI_Y
        NEWCRD.ShowDialog()

        ' Fields are overwritten only when the dialog returns a non-empty KOD. The ID goes into
        ' Tag so that later Val(TextBox14.Tag) reads the numeric key.
        If NEWCRD.KOD <> "" Then
            TextBox14.Tag = NEWCRD.ID
            TextBox14.Text = NEWCRD.KOD
            Label9.Text = NEWCRD.ADI
        End If

        ' Dispose comes after ID, KOD and ADI have been read from the dialog.
        NEWCRD.Dispose()
        TextBox14.Focus()
        ' Val yields 0 for empty or non-numeric text, so with no selected ID Label87 is cleared
        ' before HOK6_Yukle reloads.
        If Val(TextBox14.Tag) = 0 Then
            Label87.Tag = 0
            Label87.Text = ""
        End If
        HOK6_Yukle()
    End Sub
#Region " ********** TAKSITLENDIRME *********** "
    ''' <summary>
    ''' Each guard shows a SORU message and exits, so TAKSIT opens only when every check passes.
    ''' </summary>
    Sub HIZ_TAKSITLISATIS()
        Dim sSQL As String = ""
        Dim dttak As New DataTable
        Dim dttakdet As New DataTable
        If CB_ihracat.Checked Then
            SORU("Uyarı", "İhracat faturası taksitlendirilemez.", "T")
            TextBox7.Focus()
            Exit Sub
        End If

        If Val(FTUR.Tag) = 75 Then
            SORU("Uyarı", "Ön Satış Faturası Taksitlendirilemez.", "T")
            TextBox9.Focus()
            Exit Sub
        End If
        If Trim(Me.TextBox7.Text) = "" Then
            SORU("Uyarı", "İşlem nosu boş olamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        ' A disabled Button7 is the only path into instalment handling; otherwise the Else branch
        ' warns and nothing is written.
        If Button7.Enabled = False Then
            ' A caritaksit row keyed by account, type and id marks this document as already
            ' reflected. If it is absent and the user confirms, one instalment with the negated
            ' total is inserted. For example, if Val(V_SIL(Label5.Text)) is 1500, a_tutar and
            ' a_taktut are both -1500 with a_taksay 1. This branch always exits without opening
            ' TAKSIT.
            If Val(FTUR.Tag) = 12 Or Val(FTUR.Tag) = 13 Then
                sSQL = ""
                sSQL = "SELECT   a_cari_id, a_tur, a_id, a_tarih, a_tutar, a_taksay, a_taktut"
                sSQL = sSQL & " FROM " & KUL.tfrm & "caritaksit"
                sSQL = sSQL & " WHERE (a_cari_id = " & Val(TextBox19.Tag) & ") AND (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                dttak = SQL_TABLO(sSQL, "T", False, False, False)
                If dttak.Rows.Count = 0 Then
                    If MKUTU("Taksit Yapılandırma Ters Hareketi İşlensin mi ? ", "HE", "Uyarı") = XL_Evet Then
                        sSQL = ""
                        sSQL = "INSERT INTO " & KUL.tfrm & "caritaksit (a_cari_id, a_tur, a_id, a_tarih, a_tutar, a_taksay, a_taktut)"
                        sSQL = sSQL & " VALUES "
                        sSQL = sSQL & " ( "
                        sSQL = sSQL & " " & Val(TextBox19.Tag) & ", "
                        sSQL = sSQL & " " & Val(FTUR.Tag) & ", "
                        sSQL = sSQL & " " & Val(K_ID.Text) & ", "
                        sSQL = sSQL & " N'" & TTAR.TR2UK(TextBox5.Text) & "', "
                        sSQL = sSQL & " " & Val(V_SIL(Label5.Text)) * -1 & ", "
                        sSQL = sSQL & " " & 1 & ", "
                        sSQL = sSQL & " " & Val(V_SIL(Label5.Text)) * -1 & " "
                        sSQL = sSQL & " ) "
                        SQL_KOS(sSQL, False)
                        Taksit_Ters_Tutar_Ekle(Val(FTUR.Tag), Val(K_ID.Text), Val(TextBox19.Tag), Val(V_SIL(Label5.Text)) * -1, TextBox5.Text)
                    Else
                        Exit Sub
                    End If
                Else
                    SORU("Uyarı", "Bu İade Zaten Taksitlere Yansıtılmış.", "T")
                End If
                Exit Sub
            End If
            ' An existing caritaksit row with no matching takdet rows blocks entry. No caritaksit
            ' row, or rows in both tables, lets the procedure continue.
            sSQL = ""
            sSQL = "SELECT a_tur, a_id, a_cari_id, a_tarih, a_tutar, a_taksay, a_taktut"
            sSQL = sSQL & " FROM " & KUL.tfrm & "caritaksit"
            sSQL = sSQL & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            dttak = SQL_TABLO(sSQL, "T", False, False, False)
            If dttak.Rows.Count <> 0 Then
                sSQL = "SELECT a_tur, a_id"
                sSQL = sSQL & " FROM " & KUL.tper & "takdet"
                sSQL = sSQL & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                dttakdet = SQL_TABLO(sSQL, "T", False, False, False)
                If dttakdet.Rows.Count = 0 Then
                    SORU("Uyarı", "Belge Taksitleri Yeniden Yapılandırılmış. Taksit planına girilemez.", "T")
                    TextBox9.Focus()
                    Exit Sub
                End If
            End If

            ' ISNULL makes the sum 0 when nothing has been closed. FATKAPTUT is the total minus
            ' the closed sum: 1000 with 400 closed gives 600, while 1000 fully closed gives 0 and
            ' stops. A zero total gets its own message.
            sSQL = " select ISNULL(SUM(a_tutar),0) AS TUTTOP from " & KUL.tper & "faturakapat "
            sSQL = sSQL & " where a_ftur=" & FTUR.Tag.ToString & " and a_fid=" & K_ID.Text
            Dim FATKAPTUT As Double = CDbl((Convert.ToDouble(Label5.Text) - SQL_TABLO(sSQL).Rows(0).Item(0)).ToString)
            If FATKAPTUT <= 0 Then
                If Convert.ToDouble(Label5.Text) = 0 Then
                    SORU("Uyarı", "Tutarı sıfır olan belge taksitlendirilemez.", "T")
                Else
                    SORU("Uyarı", "Belge tutarı kapatılmıştır. Taksit planına girilemez.", "T")
                End If
                Exit Sub
            End If

            ' The dialog receives the date in both date boxes, the document number in K_ID.Text
            ' with the internal id in its Tag, the type and account, and the open amount as its
            ' debt total. It is disposed once ShowDialog returns.
            Dim TAK As New TAKSIT
            TAK.EV_TARIH = TextBox5.Text
            TAK.TbTarih1.TextBox1.Text = TextBox5.Text 'TbTarih nesnesidir.
            TAK.K_ID.Text = TextBox7.Text
            TAK.K_ID.Tag = K_ID.Text
            TAK.FTUR.Text = FTUR.Text
            TAK.FTUR.Tag = FTUR.Tag
            TAK.Label3.Text = TextBox19.Text
            TAK.Label3.Tag = TextBox19.Tag
            TAK.Label5.Text = Label27.Text
            TAK.L_BORC_TOPLAMI.Text = FATKAPTUT.ToString
            TAK.BELGENO = TextBox8.Text
            TAK.TbTarih2.TextBox1.Text = TextBox5.Text
            TAK.LBL_SUBEID.Text = CB_IS_SUBE.SelectedValue
            TAK.ShowDialog()
            TAK.Dispose()

            TextBox9.Focus()
        Else
            SORU("Uyarı", "Onaylanmamış satış taksitlendirilemez.", "T")
            TextBox9.Focus()
        End If
    End Sub
#End Region

End Class
