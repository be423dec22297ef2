' Double-click handlers on the report form's grids open the source document of the clicked row as
' an MDI child of genel.F_ANA. DG1 through DG4 pass the row's a_id to CSKartGetir. DG7 opens
' CARI_ISLEM by kind and id. DG5 and DG6 share one routing scheme: a text column naming a cheque
' or note movement leads to a bordrodetay lookup that opens CSBORDRO, and then the numeric
' a_yertur picks a bank, cash, order or invoice form with a_yerid as the record. Each opening is
' gated by Menuye_Yetkili_mi with the user's KUL.KOD; a failed check shows a warning through SORU
' and ends the handler.
Imports eyaz.eyazdll4
Partial Public Class rapor_ykonsol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the document behind a DG6 row in two stages: a bordro lookup keyed on the a_yer text,
    ''' then a form chosen by a_yertur. Both stages can run for one double-click, because no case of
    ''' the first Select exits the handler.
    ''' </summary>
    Private Sub DG6_XGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG6.XGrid_DoubleClick
        Dim sqlcumle As String = ""
        Dim dt1 As New DataTable
        Dim Dogrudan_Kod As String = ""
        ' A_tur and A_ID are the row's own kind and id, used only in the bordro lookup; A_yertur
        ' and A_yerid pick the target form and the record it loads.
        Dim A_tur As Long = 0
        Dim A_ID As Long = 0
        Dim A_yertur As Long = 0
        Dim A_yerid As Long = 0
        Dim A_yer As String = ""
        Dim A_Tarih As String = ""
        ' All six reads share one Try, so if any of them throws, the handler returns without
        ' opening anything and the values already read are discarded.
        Try
            A_ID = DG6.X_NULN(DG6.X_Secili_Satir, "a_id")
            A_tur = DG6.X_NULN(DG6.X_Secili_Satir, "a_tur")
            A_yertur = DG6.X_NULN(DG6.X_Secili_Satir, "a_yertur")
            A_yerid = DG6.X_NULN(DG6.X_Secili_Satir, "a_yerid")
            A_yer = DG6.X_NULA(DG6.X_Secili_Satir, "a_yer")
            A_Tarih = DG6.X_NULA(DG6.X_Secili_Satir, "a_tarih")
        Catch ex As Exception
            Exit Sub
        End Try

        ' The match is on exact text, so a value not spelled exactly as one of these four strings
        ' skips every bordro case and goes straight to the a_yertur dispatch.
        Select Case A_yer
            Case "ÇEK ÇIKIŞI"
                sqlcumle = ""
                sqlcumle = "SELECT a_tur, a_masterid, a_id, a_yertur, a_yerid, a_tutar"
                ' KUL.tfrm is put in front of the table name, so the query targets the bordrodetay
                ' table under that prefix.
                sqlcumle = sqlcumle & " FROM " & KUL.tfrm & "bordrodetay"
                ' The detail row is found by pointing back at this row: its a_yertur must equal
                ' the row's a_tur and its a_yerid the row's a_id. For a row with a_tur 5 and a_id
                ' 120, the filter reads (a_tur = N'ÇÇC') AND (a_yertur = 5) AND (a_yerid = 120).
                sqlcumle = sqlcumle & " WHERE (a_tur = N'ÇÇC') AND (a_yertur = " & A_tur & ") AND (a_yerid = " & A_ID & ")"
                dt1 = eyaz.eyazdll4.SQL_TABLO(sqlcumle, "T", False, False, False)
                Dim BordroFrm As New CSBORDRO
                BordroFrm.MdiParent = genel.F_ANA
                ' The fields are filled after Show, so they are applied after the form's Load
                ' event has run. The a_masterid of the first result row goes into TextBox1, and
                ' B_BUL is clicked to load that bordro.
                BordroFrm.Show()
                BordroFrm.ComboBox1.Text = "Çek Çıkışı(Cari Hesaba)"
                BordroFrm.TextBox1.Text = NULN(dt1, 0, "a_masterid")
                BordroFrm.B_BUL.PerformClick()

            ' Same lookup as ÇEK ÇIKIŞI, but with detail kind SÇC and the matching bordro kind
            ' text in ComboBox1.
            Case "SENET ÇIKIŞI"
                sqlcumle = ""
                sqlcumle = "SELECT a_tur, a_masterid, a_id, a_yertur, a_yerid, a_tutar"
                sqlcumle = sqlcumle & " FROM " & KUL.tfrm & "bordrodetay"
                sqlcumle = sqlcumle & " WHERE (a_tur = N'SÇC') AND (a_yertur = " & A_tur & ") AND (a_yerid = " & A_ID & ")"
                dt1 = eyaz.eyazdll4.SQL_TABLO(sqlcumle, "T", False, False, False)
                Dim BordroFrm As New CSBORDRO
                BordroFrm.MdiParent = genel.F_ANA
                BordroFrm.Show()
                BordroFrm.ComboBox1.Text = "Senet Çıkışı(Cari Hesaba)"
                BordroFrm.TextBox1.Text = NULN(dt1, 0, "a_masterid")
                BordroFrm.B_BUL.PerformClick()

            ' Same lookup with detail kind ÇG; only the a_tur literal and the ComboBox1 text
            ' differ from the cases above.
            Case "ÇEK GİRİŞİ"
                sqlcumle = ""
                sqlcumle = "SELECT a_tur, a_masterid, a_id, a_yertur, a_yerid, a_tutar"
                sqlcumle = sqlcumle & " FROM " & KUL.tfrm & "bordrodetay"
                sqlcumle = sqlcumle & " WHERE (a_tur = N'ÇG') AND (a_yertur = " & A_tur & ") AND (a_yerid = " & A_ID & ")"
                dt1 = eyaz.eyazdll4.SQL_TABLO(sqlcumle, "T", False, False, False)
                Dim BordroFrm As New CSBORDRO
                BordroFrm.MdiParent = genel.F_ANA
                BordroFrm.Show()
                BordroFrm.ComboBox1.Text = "Çek Girişi"
                BordroFrm.TextBox1.Text = NULN(dt1, 0, "a_masterid")
                BordroFrm.B_BUL.PerformClick()

            ' Same lookup with detail kind SG and the Senet Girişi bordro kind.
            Case "SENET GİRİŞİ"
                sqlcumle = ""
                sqlcumle = "SELECT a_tur, a_masterid, a_id, a_yertur, a_yerid, a_tutar"
                sqlcumle = sqlcumle & " FROM " & KUL.tfrm & "bordrodetay"
                sqlcumle = sqlcumle & " WHERE (a_tur = N'SG') AND (a_yertur = " & A_tur & ") AND (a_yerid = " & A_ID & ")"
                dt1 = eyaz.eyazdll4.SQL_TABLO(sqlcumle, "T", False, False, False)
                Dim BordroFrm As New CSBORDRO
                BordroFrm.MdiParent = genel.F_ANA
                BordroFrm.Show()
                BordroFrm.ComboBox1.Text = "Senet Girişi"
                BordroFrm.TextBox1.Text = NULN(dt1, 0, "a_masterid")
                BordroFrm.B_BUL.PerformClick()
        End Select

        ' This check is also reached after any bordro case. A row with a zero a_yertur or a zero
        ' a_yerid stops here. For example, a_yertur 26 with a_yerid 0 opens nothing beyond a
        ' bordro form.
        If A_yertur = 0 Or A_yerid = 0 Then
            Exit Sub
        End If
        ' The cases are tested top to bottom and their values do not overlap, so each a_yertur
        ' reaches at most one form. A value outside all of them, such as 40, ends the handler
        ' without any message.
        Select Case A_yertur
            ' For example, a_yertur 27 falls in 25 To 28 and opens BANKA_ISLEM.
            Case 25 To 28, 65, 66, 74
                'Banka İşlem Formu
                If Menuye_Yetkili_mi("MenuItem252", Val(KUL.KOD)) = False Then
                    SORU("Uyarı", "Banka İşlem Formuna Yetkiniz Yok.", "T")
                    ' Focus goes back to the grid after the warning, so the report stays usable
                    ' for another row.
                    DG6.Focus()
                    Exit Sub
                End If
                Dim CSGRM As New BANKA_ISLEM
                CSGRM.MdiParent = genel.F_ANA
                CSGRM.Show()
                CSGRM.CbMs2.X_Temizle()
                ' Str puts a leading space before a non-negative number (Str(27) gives " 27"), so
                ' Trim is needed to pass the key as "27".
                CSGRM.CbMs2.X_Sec(Trim(Str(A_yertur)), True)
                ' HIZLI_BUL is called only after the combo has been cleared and set, so the kind
                ' selection is in place when the record is looked up.
                CSGRM.HIZLI_BUL(A_yertur, A_yerid)
                Exit Sub

            Case 29, 30
                'Kasa İşlem Formu
                If Menuye_Yetkili_mi("MenuItem28", Val(KUL.KOD)) = False Then
                    SORU("Uyarı", "Kasa İşlem Formuna Yetkiniz Yok.", "T")
                    DG6.Focus()
                    Exit Sub
                End If
                Dim CSGRM As New KASA_ISLEM
                CSGRM.MdiParent = genel.F_ANA
                CSGRM.Show()
                CSGRM.CbMs2.X_Temizle()
                CSGRM.CbMs2.X_Sec(Trim(Str(A_yertur)), True)
                ' Same sequence as the bank case, but on KASA_ISLEM and gated by its own menu
                ' item.
                CSGRM.HIZLI_BUL(A_yertur, A_yerid)
                Exit Sub

            Case 33
                'Sipariş Formu
                If Menuye_Yetkili_mi("MenuItem12", Val(KUL.KOD)) = False Then
                    SORU("Uyarı", "Sipariş Formuna Yetkiniz Yok.", "T")
                    DG6.Focus()
                    Exit Sub
                End If
                Dim CSGRM As New SIPARIS
                ' GelenIDD is set before Show, unlike the other fields. The 33 and 34 cases differ
                ' only in this value and in the menu item they check.
                CSGRM.GelenIDD = 33 'Normal Sipariş
                CSGRM.MdiParent = genel.F_ANA
                CSGRM.Show()
                CSGRM.ComboBox1.SelectedValue = Trim(Str(A_yertur))
                CSGRM.Hizli_Bul(A_yerid)
                ' After Hizli_Bul loads the order by a_yerid, Button4 is clicked on the same form.
                ' The order of these steps is kept identical in the 34 case.
                CSGRM.Button4.PerformClick()
                Exit Sub

            Case 34
                'Sipariş Formu
                If Menuye_Yetkili_mi("MenuItem361", Val(KUL.KOD)) = False Then
                    SORU("Uyarı", "Sipariş Formuna Yetkiniz Yok.", "T")
                    DG6.Focus()
                    Exit Sub
                End If
                Dim CSGRM As New SIPARIS
                CSGRM.GelenIDD = 34 'İptal Sipariş
                CSGRM.MdiParent = genel.F_ANA
                CSGRM.Show()
                CSGRM.ComboBox1.SelectedValue = Trim(Str(A_yertur))
                CSGRM.Hizli_Bul(A_yerid)
                CSGRM.Button4.PerformClick()
                Exit Sub

            ' Sales invoice kinds open FATURA_SAT. Here X_Sec receives the Long a_yertur directly,
            ' not the trimmed text that the bank and cash cases pass.
            Case 10 To 16, 75
                'Satış Faturaları Formu
                If Menuye_Yetkili_mi("MenuItem17", Val(KUL.KOD)) = False Then
                    SORU("Uyarı", "Satış Faturaları Formuna Yetkiniz Yok.", "T")
                    DG6.Focus()
                    Exit Sub
                End If
                Dim CSGRM As New FATURA_SAT
                CSGRM.MdiParent = genel.F_ANA
                CSGRM.Show()
                CSGRM.CbMs1.X_Temizle()
                CSGRM.CbMs1.X_Sec(A_yertur, True)
                ' ID_TO_KOD turns the kind and id into a document code for TextBox4. When it comes
                ' back blank, the form stays open with only the kind selected and no search is
                ' run.
                Dogrudan_Kod = ID_TO_KOD(A_yertur, A_yerid)
                If Trim(Dogrudan_Kod) <> "" Then
                    Dim dx As Object = New Object
                    Dim dy As EventArgs = New EventArgs
                    CSGRM.TextBox4.Text = Dogrudan_Kod
                    ' Both bounds are the row's own date, so the search covers that single day.
                    CSGRM.TbTarih1.TextBox1.Text = A_Tarih
                    CSGRM.TbTarih2.TextBox1.Text = A_Tarih
                    ' Button2_Click is called directly with placeholder sender and arguments
                    ' instead of through a click, so it runs against the code and dates just
                    ' filled in.
                    CSGRM.Button2_Click(dx, dy)
                End If
                Exit Sub

            ' Same flow as the FATURA_SAT case, but for FATURA_AL and its own menu item. As the
            ' last case, it needs no Exit Sub.
            Case 17 To 22, 54, 87
                'Alış Faturaları Formu
                If Menuye_Yetkili_mi("MenuItem16", Val(KUL.KOD)) = False Then
                    SORU("Uyarı", "Alış Faturaları Formuna Yetkiniz Yok.", "T")
                    DG6.Focus()
                    Exit Sub
                End If
                Dim CSGRM As New FATURA_AL
                CSGRM.MdiParent = genel.F_ANA
                CSGRM.Show()
                CSGRM.CbMs1.X_Temizle()
                CSGRM.CbMs1.X_Sec(A_yertur, True)
                Dogrudan_Kod = ID_TO_KOD(A_yertur, A_yerid)
                If Trim(Dogrudan_Kod) <> "" Then
                    Dim dx As Object = New Object
                    Dim dy As EventArgs = New EventArgs
                    CSGRM.TextBox4.Text = Dogrudan_Kod
                    CSGRM.TbTarih1.TextBox1.Text = A_Tarih
                    CSGRM.TbTarih2.TextBox1.Text = A_Tarih
                    CSGRM.Button2_Click(dx, dy)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Uses the same two-stage routing as the DG6 handler, but DG5's movement text and date come
    ''' from the Islem_Yeri and Tarih columns instead of a_yer and a_tarih.
    ''' </summary>
    Private Sub DG5_XGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG5.XGrid_DoubleClick
        Dim sqlcumle As String = ""
        Dim dt1 As New DataTable
        Dim Dogrudan_Kod As String = ""
        Dim A_tur As Long = 0
        Dim A_ID As Long = 0
        Dim A_yertur As Long = 0
        Dim A_yerid As Long = 0
        Dim A_yer As String = ""
        Dim A_Tarih As String = ""
        Try
            A_ID = DG5.X_NULN(DG5.X_Secili_Satir, "a_id")
            A_tur = DG5.X_NULN(DG5.X_Secili_Satir, "a_tur")
            A_yertur = DG5.X_NULN(DG5.X_Secili_Satir, "a_yertur")
            A_yerid = DG5.X_NULN(DG5.X_Secili_Satir, "a_yerid")
            ' Islem_Yeri must hold exactly the same four texts as a_yer does in DG6 for any bordro
            ' case below to match.
            A_yer = DG5.X_NULA(DG5.X_Secili_Satir, "Islem_Yeri")
            A_Tarih = DG5.X_NULA(DG5.X_Secili_Satir, "Tarih")
        Catch ex As Exception
            Exit Sub
        End Try

        Select Case A_yer
            Case "ÇEK ÇIKIŞI"
                sqlcumle = ""
                sqlcumle = "SELECT a_tur, a_masterid, a_id, a_yertur, a_yerid, a_tutar"
                sqlcumle = sqlcumle & " FROM " & KUL.tfrm & "bordrodetay"
                ' As in DG6, the detail row is matched on the row's a_tur and a_id, not on
                ' a_yertur and a_yerid.
                sqlcumle = sqlcumle & " WHERE (a_tur = N'ÇÇC') AND (a_yertur = " & A_tur & ") AND (a_yerid = " & A_ID & ")"
                dt1 = eyaz.eyazdll4.SQL_TABLO(sqlcumle, "T", False, False, False)
                Dim BordroFrm As New CSBORDRO
                BordroFrm.MdiParent = genel.F_ANA
                BordroFrm.Show()
                BordroFrm.ComboBox1.Text = "Çek Çıkışı(Cari Hesaba)"
                BordroFrm.TextBox1.Text = NULN(dt1, 0, "a_masterid")
                BordroFrm.B_BUL.PerformClick()

            Case "SENET ÇIKIŞI"
                sqlcumle = ""
                sqlcumle = "SELECT a_tur, a_masterid, a_id, a_yertur, a_yerid, a_tutar"
                sqlcumle = sqlcumle & " FROM " & KUL.tfrm & "bordrodetay"
                sqlcumle = sqlcumle & " WHERE (a_tur = N'SÇC') AND (a_yertur = " & A_tur & ") AND (a_yerid = " & A_ID & ")"
                dt1 = eyaz.eyazdll4.SQL_TABLO(sqlcumle, "T", False, False, False)
                Dim BordroFrm As New CSBORDRO
                BordroFrm.MdiParent = genel.F_ANA
                BordroFrm.Show()
                BordroFrm.ComboBox1.Text = "Senet Çıkışı(Cari Hesaba)"
                BordroFrm.TextBox1.Text = NULN(dt1, 0, "a_masterid")
                BordroFrm.B_BUL.PerformClick()

            Case "ÇEK GİRİŞİ"
                sqlcumle = ""
                sqlcumle = "SELECT a_tur, a_masterid, a_id, a_yertur, a_yerid, a_tutar"
                sqlcumle = sqlcumle & " FROM " & KUL.tfrm & "bordrodetay"
                sqlcumle = sqlcumle & " WHERE (a_tur = N'ÇG') AND (a_yertur = " & A_tur & ") AND (a_yerid = " & A_ID & ")"
                dt1 = eyaz.eyazdll4.SQL_TABLO(sqlcumle, "T", False, False, False)
                Dim BordroFrm As New CSBORDRO
                BordroFrm.MdiParent = genel.F_ANA
                BordroFrm.Show()
                BordroFrm.ComboBox1.Text = "Çek Girişi"
                BordroFrm.TextBox1.Text = NULN(dt1, 0, "a_masterid")
                BordroFrm.B_BUL.PerformClick()

            Case "SENET GİRİŞİ"
                sqlcumle = ""
                sqlcumle = "SELECT a_tur, a_masterid, a_id, a_yertur, a_yerid, a_tutar"
                sqlcumle = sqlcumle & " FROM " & KUL.tfrm & "bordrodetay"
                sqlcumle = sqlcumle & " WHERE (a_tur = N'SG') AND (a_yertur = " & A_tur & ") AND (a_yerid = " & A_ID & ")"
                dt1 = eyaz.eyazdll4.SQL_TABLO(sqlcumle, "T", False, False, False)
                Dim BordroFrm As New CSBORDRO
                BordroFrm.MdiParent = genel.F_ANA
                BordroFrm.Show()
                BordroFrm.ComboBox1.Text = "Senet Girişi"
                BordroFrm.TextBox1.Text = NULN(dt1, 0, "a_masterid")
                BordroFrm.B_BUL.PerformClick()
        End Select

        ' Same zero gate as in DG6: both a_yertur and a_yerid must be nonzero before any form is
        ' chosen.
        If A_yertur = 0 Or A_yerid = 0 Then
            Exit Sub
        End If
        Select Case A_yertur
            Case 25 To 28, 65, 66, 74
                'Banka İşlem Formu
                If Menuye_Yetkili_mi("MenuItem252", Val(KUL.KOD)) = False Then
                    SORU("Uyarı", "Banka İşlem Formuna Yetkiniz Yok.", "T")
                    DG5.Focus()
                    Exit Sub
                End If
                Dim CSGRM As New BANKA_ISLEM
                CSGRM.MdiParent = genel.F_ANA
                CSGRM.Show()
                CSGRM.CbMs2.X_Temizle()
                ' The trimmed Str text is the key passed to X_Sec, as in the DG6 bank case.
                CSGRM.CbMs2.X_Sec(Trim(Str(A_yertur)), True)
                CSGRM.HIZLI_BUL(A_yertur, A_yerid)
                Exit Sub

            Case 29, 30
                'Kasa İşlem Formu
                If Menuye_Yetkili_mi("MenuItem28", Val(KUL.KOD)) = False Then
                    SORU("Uyarı", "Kasa İşlem Formuna Yetkiniz Yok.", "T")
                    DG5.Focus()
                    Exit Sub
                End If
                Dim CSGRM As New KASA_ISLEM
                CSGRM.MdiParent = genel.F_ANA
                CSGRM.Show()
                CSGRM.CbMs2.X_Temizle()
                CSGRM.CbMs2.X_Sec(Trim(Str(A_yertur)), True)
                CSGRM.HIZLI_BUL(A_yertur, A_yerid)
                Exit Sub

            Case 33
                'Sipariş Formu
                If Menuye_Yetkili_mi("MenuItem12", Val(KUL.KOD)) = False Then
                    SORU("Uyarı", "Sipariş Formuna Yetkiniz Yok.", "T")
                    DG5.Focus()
                    Exit Sub
                End If
                Dim CSGRM As New SIPARIS
                CSGRM.GelenIDD = 33 'Normal Sipariş
                CSGRM.MdiParent = genel.F_ANA
                CSGRM.Show()
                CSGRM.ComboBox1.SelectedValue = Trim(Str(A_yertur))
                ' Hizli_Bul takes only the id; the kind has already gone in through GelenIDD and
                ' ComboBox1.
                CSGRM.Hizli_Bul(A_yerid)
                CSGRM.Button4.PerformClick()
                Exit Sub

            Case 34
                'Sipariş Formu
                If Menuye_Yetkili_mi("MenuItem361", Val(KUL.KOD)) = False Then
                    SORU("Uyarı", "Sipariş Formuna Yetkiniz Yok.", "T")
                    DG5.Focus()
                    Exit Sub
                End If
                Dim CSGRM As New SIPARIS
                CSGRM.GelenIDD = 34 'İptal Sipariş
                CSGRM.MdiParent = genel.F_ANA
                CSGRM.Show()
                CSGRM.ComboBox1.SelectedValue = Trim(Str(A_yertur))
                CSGRM.Hizli_Bul(A_yerid)
                CSGRM.Button4.PerformClick()
                Exit Sub

            Case 10 To 16, 75
                'Satış Faturaları Formu
                If Menuye_Yetkili_mi("MenuItem17", Val(KUL.KOD)) = False Then
                    SORU("Uyarı", "Satış Faturaları Formuna Yetkiniz Yok.", "T")
                    DG5.Focus()
                    Exit Sub
                End If
                Dim CSGRM As New FATURA_SAT
                CSGRM.MdiParent = genel.F_ANA
                CSGRM.Show()
                CSGRM.CbMs1.X_Temizle()
                CSGRM.CbMs1.X_Sec(A_yertur, True)
                Dogrudan_Kod = ID_TO_KOD(A_yertur, A_yerid)
                If Trim(Dogrudan_Kod) <> "" Then
                    Dim dx As Object = New Object
                    Dim dy As EventArgs = New EventArgs
                    CSGRM.TextBox4.Text = Dogrudan_Kod
                    CSGRM.TbTarih1.TextBox1.Text = A_Tarih
                    CSGRM.TbTarih2.TextBox1.Text = A_Tarih
                    ' Both date fields receive the row's Tarih value, so the search covers that
                    ' single day.
                    CSGRM.Button2_Click(dx, dy)
                End If
                Exit Sub

            Case 17 To 22, 54, 87
                'Alış Faturaları Formu
                If Menuye_Yetkili_mi("MenuItem16", Val(KUL.KOD)) = False Then
                    SORU("Uyarı", "Alış Faturaları Formuna Yetkiniz Yok.", "T")
                    DG5.Focus()
                    Exit Sub
                End If
                Dim CSGRM As New FATURA_AL
                CSGRM.MdiParent = genel.F_ANA
                CSGRM.Show()
                CSGRM.CbMs1.X_Temizle()
                CSGRM.CbMs1.X_Sec(A_yertur, True)
                Dogrudan_Kod = ID_TO_KOD(A_yertur, A_yerid)
                If Trim(Dogrudan_Kod) <> "" Then
                    Dim dx As Object = New Object
                    Dim dy As EventArgs = New EventArgs
                    CSGRM.TextBox4.Text = Dogrudan_Kod
                    CSGRM.TbTarih1.TextBox1.Text = A_Tarih
                    CSGRM.TbTarih2.TextBox1.Text = A_Tarih
                    CSGRM.Button2_Click(dx, dy)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Shared by DG1 through DG4: it opens the CEKSENKART card for IDD, or warns and returns if
    ''' MenuItem331 is not allowed for KUL.KOD.
    ''' </summary>
    Private Sub CSKartGetir(ByVal IDD As Long)
        If Menuye_Yetkili_mi("MenuItem331", Val(KUL.KOD)) = False Then
            ' The active control is captured before SORU runs, so focus can be returned to
            ' whichever grid was clicked. It can be Nothing when no control is active, which is
            ' why the refocus is guarded.
            Dim Tiklanan As Control = Me.ActiveControl
            SORU("Uyarı", "Cek & Senet İşlem Formuna Yetkiniz Yok.", "T")
            If Tiklanan IsNot Nothing Then Tiklanan.Focus()
            Exit Sub
        End If
        Dim CSGRM As New CEKSENKART
        CSGRM.MdiParent = genel.F_ANA
        ' KRTID is assigned before Show, and B_BUL is clicked only after the form is shown, so the
        ' card loads with the id already in place.
        CSGRM.KRTID = IDD
        CSGRM.Show()
        CSGRM.B_BUL.PerformClick()
    End Sub
    ''' <summary>
    ''' Passes the clicked DG1 row's a_id to CSKartGetir. A read that throws, or an id of 0, ends
    ''' the handler without opening anything.
    ''' </summary>
    Private Sub DG1_XGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG1.XGrid_DoubleClick
        Dim KRT_ID As Long = 0
        Try
            KRT_ID = DG1.X_NULN(DG1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            Exit Sub
        End Try
        ' An id of 0 is treated as no card and is ignored before any permission check, so empty
        ' rows never produce a warning.
        If KRT_ID = 0 Then
            Exit Sub
        Else
            CSKartGetir(KRT_ID)
        End If
    End Sub
    ''' <summary>
    ''' Identical to the DG1 handler, but reads a_id from DG2.
    ''' </summary>
    Private Sub DG2_XGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG2.XGrid_DoubleClick
        Dim KRT_ID As Long = 0
        Try
            KRT_ID = DG2.X_NULN(DG2.X_Secili_Satir, "a_id")
        Catch ex As Exception
            Exit Sub
        End Try
        If KRT_ID = 0 Then
            Exit Sub
        Else
            CSKartGetir(KRT_ID)
        End If
    End Sub

    ''' <summary>
    ''' Identical to the DG1 handler, but reads a_id from DG3.
    ''' </summary>
    Private Sub DG3_XGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG3.XGrid_DoubleClick
        Dim KRT_ID As Long = 0
        Try
            KRT_ID = DG3.X_NULN(DG3.X_Secili_Satir, "a_id")
        Catch ex As Exception
            Exit Sub
        End Try
        If KRT_ID = 0 Then
            Exit Sub
        Else
            CSKartGetir(KRT_ID)
        End If
    End Sub
    ''' <summary>
    ''' Identical to the DG1 handler, but reads a_id from DG4.
    ''' </summary>
    Private Sub DG4_XGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG4.XGrid_DoubleClick
        Dim KRT_ID As Long = 0
        Try
            KRT_ID = DG4.X_NULN(DG4.X_Secili_Satir, "a_id")
        Catch ex As Exception
            Exit Sub
        End Try
        If KRT_ID = 0 Then
            Exit Sub
        Else
            CSKartGetir(KRT_ID)
        End If
    End Sub
    ''' <summary>
    ''' Opens CARI_ISLEM for the clicked DG7 row. Both the kind and the id must be nonzero, and that
    ''' check comes before the permission check, so a row with a_tur 0 ends quietly.
    ''' </summary>
    Private Sub DG7_XGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG7.XGrid_DoubleClick
        Dim KRT_ID As Long = 0
        Dim KRT_Tur As Integer = 0
        Try
            ' The kind is read before the id, but both sit in one Try, so a failure in either one
            ' leaves both unused.
            KRT_Tur = DG7.X_NULN(DG7.X_Secili_Satir, "a_tur")
            KRT_ID = DG7.X_NULN(DG7.X_Secili_Satir, "a_id")
        Catch ex As Exception
            Exit Sub
        End Try
        If KRT_ID = 0 Or KRT_Tur = 0 Then
            Exit Sub
        End If
        'Cari işlem formu
        If Menuye_Yetkili_mi("MenuItem249", Val(KUL.KOD)) = False Then
            SORU("Uyarı", "Cari İşlem Formuna Yetkiniz Yok.", "T")
            DG7.Focus()
            Exit Sub
        End If
        Dim CSGRM As New CARI_ISLEM
        CSGRM.MdiParent = genel.F_ANA
        CSGRM.Show()
        ' HIZLI_BUL receives the kind first and the id second. It runs after Show, so the form's
        ' Load event has already completed.
        CSGRM.HIZLI_BUL(KRT_Tur, KRT_ID)
    End Sub
End Class
