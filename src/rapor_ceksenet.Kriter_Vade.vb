' Sets which report-criterion controls on the cheque and promissory-note report form can be used,
' opens a status report window, and computes an amount-weighted average maturity. The ComboBox4
' handler first disables every criterion control and then re-enables a set chosen by the selected
' report. Each case label is the value Sozlukde_Bul returns for a fixed text and L_LISAN, so a
' case matches only when ComboBox4.Text equals that returned string. Kriter_Ac enables the set of
' criteria that most report entries share.
Imports eyaz.eyazdll4

Partial Public Class rapor_ceksenet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Disabling everything first means no control stays enabled from an earlier choice; a
    ''' selection that matches no case, or that exits early, leaves all criteria disabled.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        CbMs_BrdTur.Enabled = False
        CbMs_IslemTur.Enabled = False
        CbMs_Durum.Enabled = False
        CbMs_KartTur.Enabled = False
        RadioButton1.Enabled = False
        Panel1.Enabled = False
        RadioButton2.Enabled = False
        Panel2.Enabled = False
        ComboBox3.Enabled = False
        TN_Tutar.Enabled = False
        T_P1.Enabled = False
        T_P2.Enabled = False
        HL_Cari1.Enabled = False
        HL_Cari2.Enabled = False
        HL_Banka.Enabled = False
        CbM_Sube.Enabled = False
        ' Cases are tried from top to bottom, and the first match wins. Sozlukde_Bul is called for
        ' each label until one matches.
        Select Case ComboBox4.Text
            Case Sozlukde_Bul("Çek/Senet Bordrolarını Yazdır", L_LISAN)
                CbMs_BrdTur.Enabled = True
                RadioButton2.Enabled = True
                ' Checking RadioButton2 as well as enabling it puts bordro printing on the Panel2
                ' criteria.
                RadioButton2.Checked = True
                Panel2.Enabled = True
                ComboBox3.Enabled = True
                TN_Tutar.Enabled = True
                HL_Cari1.Enabled = True
                HL_Cari2.Enabled = True
                HL_Banka.Enabled = True
                CbM_Sube.Enabled = True
            Case Sozlukde_Bul("Çek/Senet Kartlarını Yazdır", L_LISAN)
                CbMs_Durum.Enabled = True
                CbMs_KartTur.Enabled = True
                RadioButton1.Enabled = True
                Panel1.Enabled = True
                RadioButton2.Enabled = True
                Panel2.Enabled = True
                ComboBox3.Enabled = True
                TN_Tutar.Enabled = True
                T_P1.Enabled = True
                T_P2.Enabled = True
                HL_Cari1.Enabled = True
                HL_Cari2.Enabled = True
                HL_Banka.Enabled = True
            Case Sozlukde_Bul("Çek/Senet İşlemlerini Yazdır", L_LISAN)
                CbMs_IslemTur.Enabled = True
                CbMs_Durum.Enabled = True
                CbMs_KartTur.Enabled = True
                RadioButton1.Enabled = True
                Panel1.Enabled = True
                RadioButton2.Enabled = True
                Panel2.Enabled = True
                ComboBox3.Enabled = True
                TN_Tutar.Enabled = True
                T_P1.Enabled = True
                T_P2.Enabled = True
                HL_Cari1.Enabled = True
                HL_Cari2.Enabled = True
                HL_Banka.Enabled = True
            ' The separator rows exit here and leave every criterion disabled.
            Case Sozlukde_Bul("--------------------------------", L_LISAN)
                Exit Sub
            Case Sozlukde_Bul("Banka Bazında Ödenecek Çekler", L_LISAN)
                Kriter_Ac()
            Case Sozlukde_Bul("---------ÇEKLER-----------------", L_LISAN)
                Exit Sub
            Case Sozlukde_Bul("Ödenecek Çekler", L_LISAN)
                ' Passing True makes Kriter_Ac enable CbM_Sube too; entries that call it with no
                ' argument leave the branch box disabled.
                Kriter_Ac(True)
            Case Sozlukde_Bul("Ödenmiş Çekler", L_LISAN)
                Kriter_Ac(True)
            Case Sozlukde_Bul("Pörtföyde Duran Çekler", L_LISAN)
                Kriter_Ac(True)
            Case Sozlukde_Bul("Tahsil Edilmiş Çekler", L_LISAN)
                Kriter_Ac(True)
            Case Sozlukde_Bul("Başkasına Ciro Edilmiş Çekler", L_LISAN)
                Kriter_Ac()
            Case Sozlukde_Bul("Banka Tahsile Verilen Çekler", L_LISAN)
                Kriter_Ac()
            Case Sozlukde_Bul("Banka Teminata Verilen Çekler", L_LISAN)
                Kriter_Ac()
            Case Sozlukde_Bul("Bankada Tahsil Edilen Çekler", L_LISAN)
                Kriter_Ac()
            Case Sozlukde_Bul("Bankada Karşılıksiz Çekler", L_LISAN)
                Kriter_Ac()
            Case Sozlukde_Bul("İade Edilen Çekler", L_LISAN)
                Kriter_Ac()
            Case Sozlukde_Bul("Karşılıksız Çekler", L_LISAN)
                Kriter_Ac()
            ' Exits with every criterion disabled, the same as the separator rows; the matching
            ' senet entry calls Kriter_Ac instead.
            Case Sozlukde_Bul("Pörtföye İade Alınan Çeklerimiz", L_LISAN)
                Exit Sub
            Case Sozlukde_Bul("---------SENETLER---------------", L_LISAN)
                Exit Sub
            Case Sozlukde_Bul("Ödenecek Senetler", L_LISAN)
                Kriter_Ac(True)
            Case Sozlukde_Bul("Ödenmiş Senetler", L_LISAN)
                Kriter_Ac(True)
            Case Sozlukde_Bul("Pörtföyde Duran Senetler", L_LISAN)
                Kriter_Ac(True)
            Case Sozlukde_Bul("Tahsil Edilmiş Senetler", L_LISAN)
                Kriter_Ac(True)
            Case Sozlukde_Bul("Başkasına Ciro Edilmiş Senetler", L_LISAN)
                Kriter_Ac()
            Case Sozlukde_Bul("Banka Tahsile Verilen Senetler", L_LISAN)
                Kriter_Ac()
            Case Sozlukde_Bul("Banka Teminata Verilen Senetler", L_LISAN)
                Kriter_Ac()
            Case Sozlukde_Bul("Bankada Tahsil Edilen Senetler", L_LISAN)
                Kriter_Ac()
            Case Sozlukde_Bul("Bankada Karşılıksiz Senetler", L_LISAN)
                Kriter_Ac()
            Case Sozlukde_Bul("İade Edilen Senetler", L_LISAN)
                Kriter_Ac()
            Case Sozlukde_Bul("Karşılıksız Senetler", L_LISAN)
                Kriter_Ac()
            Case Sozlukde_Bul("Pörtföye İade Alınan Senetlerimiz", L_LISAN)
                Kriter_Ac()
        End Select
    End Sub

    ''' <summary>
    ''' Never touches the CbMs_* multi-select boxes, so they stay disabled after the handler's
    ''' reset. CbM_Sube is always assigned from SubeAc, so False disables it explicitly.
    ''' </summary>
    Public Sub Kriter_Ac(Optional SubeAc As Boolean = False)
        RadioButton1.Enabled = True
        Panel1.Enabled = True
        RadioButton2.Enabled = True
        Panel2.Enabled = True
        ComboBox3.Enabled = True
        TN_Tutar.Enabled = True
        T_P1.Enabled = True
        T_P2.Enabled = True
        HL_Cari1.Enabled = True
        HL_Cari2.Enabled = True
        HL_Banka.Enabled = True
        CbM_Sube.Enabled = SubeAc
    End Sub

    ''' <summary>
    ''' Each click creates and shows a new Rapor_CekSenetDurum as an MDI child of F_ANA, so repeated
    ''' clicks open several windows.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click

        Dim Rap As New Rapor_CekSenetDurum
        Rap.MdiParent = F_ANA
        Rap.Show()

    End Sub

    ''' <summary>
    ''' Results come back through the ByRef parameters. The method computes sum(amount × days) /
    ''' sum(amount). Example: 1000 due in 30 days and 3000 due in 10 days give (30000 + 30000) /
    ''' 4000 = 15 days.
    ''' </summary>
    Private Sub VadeHesapla(ByVal DTT As DataTable, ByRef VadeGun As Integer, ByRef VadeTar As String)
        Dim i As Integer
        Dim Kart_VadeTarihi As Date
        Dim Kart_Tutar As Double
        Dim Genel_Tutar, Carpim_Tutar As Double
        Dim Ortalama_VadeGun As Integer
        Dim Pano_VadeGun As Integer
        Dim Bordro_Tarihi As Date
        Dim B_TUTAR As Double

        For i = 0 To DTT.Rows.Count - 1
            Kart_VadeTarihi = NULA(DTT, i, "Kart_VadeTarihi")

            ' Rows with an empty Bordro_Tarihi are measured from TTAR.TARIH() instead.
            If NULA(DTT, i, "Bordro_Tarihi") <> "" Then
                Bordro_Tarihi = NULA(DTT, i, "Bordro_Tarihi")
            Else
                Bordro_Tarihi = TTAR.TARIH()
            End If

            Kart_Tutar = NULD(DTT, i, "Kart_Tutar")
            ' Counts whole days from the bordro date to the maturity date. The count is negative
            ' when the maturity date comes earlier, which lowers the average.
            Pano_VadeGun = DateDiff(DateInterval.Day, Bordro_Tarihi, Kart_VadeTarihi)

            Carpim_Tutar = Kart_Tutar * Pano_VadeGun
            Genel_Tutar = Genel_Tutar + Carpim_Tutar
            B_TUTAR = B_TUTAR + Kart_Tutar
        Next

        ' An empty table returns 0 days and a fixed date string without dividing.
        If DTT.Rows.Count <= 0 Then
            ' The string "0" is implicitly converted to the Integer 0.
            VadeGun = "0"
            VadeTar = "01.01.1900"
        Else
            ' The Double quotient is rounded when it is stored in an Integer. If the amounts add
            ' up to zero, the quotient is not finite and this conversion throws an
            ' OverflowException.
            Ortalama_VadeGun = Genel_Tutar / B_TUTAR 'carpım toplamı ile bakiye toplamı ile bölerek günü veriyor.

            VadeGun = Ortalama_VadeGun
            ' The days are added to Bordro_Tarihi as it was left by the last row of the loop. The
            ' resulting date is formatted as a string by the current culture.
            VadeTar = Convert.ToString(DateAdd(DateInterval.Day, Ortalama_VadeGun, Bordro_Tarihi))
        End If
    End Sub


End Class
