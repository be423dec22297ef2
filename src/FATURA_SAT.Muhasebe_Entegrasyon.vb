' Handles the sales invoice form's accounting menu actions: posting the invoice to accounting,
' printing or opening the resulting voucher, opening a dispatch form, jumping to a stock card, and
' setting the tab order. The posting, printing and voucher actions share one lookup. It reads
' mf_tur and mf_id from the KUL.tper-prefixed stkhmas table for the row matching K_ID and
' FTUR.Tag. The invoice counts as integrated only when both values are nonzero.
Imports eyaz

Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form

    Private Sub MenuItem51_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem51.Click
        ' An enabled Button7 is taken as a document that is not yet finalized, so posting stops
        ' with a warning.
        If Button7.Enabled = True Then
            soru("Uyarı", "Kesinleşmemiş belge Entegre Edilemez.", "T")
            Exit Sub
        End If
        Dim TAB As New DataTable
        Dim SQL As String = ""
        SQL = "SELECT mf_tur, mf_id"
        SQL = SQL & " FROM " & KUL.tper & "stkhmas"
        ' Val turns empty or non-numeric text into 0, so a blank K_ID still builds a valid query
        ' with a_id=0.
        SQL = SQL & " WHERE a_id=" & Val(K_ID.Text) & " AND a_tur=" & Val(FTUR.Tag)
        TAB = SQL_TABLO(SQL, "T", False, False, False)
        ' Posting is blocked only when both voucher fields are already nonzero; a single nonzero
        ' value does not block a new posting.
        If NULN(TAB, 0, "mf_tur") <> 0 And NULN(TAB, 0, "mf_id") <> 0 Then
            MKUTU("Evrak Zaten Muhasebeleştirilmiştir..", "T", "Uyarı")
            Exit Sub
        End If
        ' The posting form gets the source tag "FAT_SAT", the document id, type and date text. It
        ' is shown inside F_ANA, then SimpleButton1 and B_KAYIT are clicked in that order.
        Dim MU As New MUH_ENTEGRE
        MU.GELEN_YER = "FAT_SAT"
        MU.GELEN_IDD = Val(K_ID.Text)
        MU.GELEN_TUR = Val(FTUR.Tag)
        MU.GELEN_TAR = TextBox5.Text
        MU.MdiParent = F_ANA
        MU.Show()
        MU.SimpleButton1.PerformClick()
        MU.B_KAYIT.PerformClick()


        ' The same row is read again after the clicks, so success is reported only if posting
        ' filled both fields; otherwise nothing is shown.
        SQL = ""
        SQL = "SELECT mf_tur, mf_id"
        SQL = SQL & " FROM " & KUL.tper & "stkhmas"
        SQL = SQL & " WHERE a_id=" & Val(K_ID.Text) & " AND a_tur=" & Val(FTUR.Tag)
        TAB = SQL_TABLO(SQL, "T", False, False, False)

        If NULN(TAB, 0, "mf_tur") <> 0 And NULN(TAB, 0, "mf_id") <> 0 Then
            MKUTU("Muhasebe Entegrasyonu tamamlandı.", "T", "Bilgi")
        End If


    End Sub

    Private Sub MenuItem52_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem52.Click

        Dim TAB As New DataTable
        Dim SQL As String = ""
        SQL = ""
        SQL = "SELECT mf_id, mf_tur"
        SQL = SQL & " FROM " & KUL.tper & "stkhmas"
        SQL = SQL & _
        " WHERE a_id=" & Val(K_ID.Text) & " AND a_tur=" & Val(FTUR.Tag)
        TAB = SQL_TABLO(SQL, "T", False, False, False)
        ' Printing needs both mf_tur and mf_id to be nonzero.
        If NULN(TAB, 0, "mf_tur") = 0 Or NULN(TAB, 0, "mf_id") = 0 Then
            MKUTU("Entegrasyon İşlemi Yapılmamış Belgenin Muhasebe Evrakı Yazdırılamaz", "T", "Uyarı")
            Exit Sub
        End If

        ' Voucher type goes first and id second, with "yaz.bat" as the third argument; focus then
        ' returns to TextBox19.
        Dim MT As New sinifmatbu
        MT.YAZDIR(NULN(TAB, 0, "mf_tur"), NULN(TAB, 0, "mf_id"), "yaz.bat")
        TextBox19.Focus()

    End Sub

    Private Sub Label22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label22.Click
        ' The invoice header values are copied into a new FATURA_IRS, with K_ID kept in
        ' A_ISLEMNO.Tag. It is shown modally, so this handler waits until it closes.
        Dim IRS As New FATURA_IRS
        IRS.A_ISLEMNO.Text = TextBox7.Text
        IRS.A_ISLEMNO.Tag = K_ID.Text
        IRS.A_BELGENO.Text = TextBox8.Text
        IRS.A_TARIH.Text = TextBox5.Text
        IRS.A_CARIKOD.Text = TextBox19.Text
        IRS.A_CARIKOD.Tag = TextBox19.Tag
        IRS.A_CARIADI.Text = Label27.Text
        IRS.FTUR.Tag = FTUR.Tag
        IRS.FTUR.Text = FTUR.Text
        IRS.ShowDialog()
    End Sub

    Private Sub MenuItem19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        Dim TAB As New DataTable
        Dim SQL As String = ""
        SQL = ""
        SQL = "SELECT mf_id, mf_tur"
        SQL = SQL & " FROM " & KUL.tper & "stkhmas"
        SQL = SQL & _
        " WHERE a_id=" & Val(K_ID.Text) & " AND a_tur=" & Val(FTUR.Tag)
        TAB = SQL_TABLO(SQL, "T", False, False, False)
        ' The same integration check and message as printing guard opening the voucher.
        If NULN(TAB, 0, "mf_tur") = 0 Or NULN(TAB, 0, "mf_id") = 0 Then
            MKUTU("Entegrasyon İşlemi Yapılmamış Belgenin Muhasebe Evrakı Yazdırılamaz", "T", "Uyarı")
            Exit Sub
        End If

        Dim MHF As New MUHFIS
        MHF.MdiParent = F_ANA
        MHF.Show()
        ' The argument order here is id first, then type as Integer, which is the reverse of the
        ' YAZDIR call.
        MHF.MuhFis_Hizli_Bul(NULN(TAB, 0, "mf_id"), CInt(NULN(TAB, 0, "mf_tur")))
    End Sub

    Private Sub Indexler()
        ' List order sets the tab sequence passed to TabIndexAyarla, and each entry carries its
        ' own handler flag.
        Dim IndexList As New List(Of TabIndexItem)
        IndexList.Add(New TabIndexItem With {.kontrol = TextBox8, .handler = True})
        IndexList.Add(New TabIndexItem With {.kontrol = TextBox19, .handler = True}) 'Cari Kodu
        IndexList.Add(New TabIndexItem With {.kontrol = TextBox12, .handler = True})
        IndexList.Add(New TabIndexItem With {.kontrol = TextBox5, .handler = True}) 'Fatura Tarihi
        IndexList.Add(New TabIndexItem With {.kontrol = TextBox6, .handler = True})
        IndexList.Add(New TabIndexItem With {.kontrol = TextBox24, .handler = True})
        IndexList.Add(New TabIndexItem With {.kontrol = ComboBox23, .handler = True})
        IndexList.Add(New TabIndexItem With {.kontrol = Tsayi1.TextBox1, .handler = True})
        IndexList.Add(New TabIndexItem With {.kontrol = ADRES_SEVK, .handler = True})
        IndexList.Add(New TabIndexItem With {.kontrol = ComboBox14, .handler = False})
        IndexList.Add(New TabIndexItem With {.kontrol = ComboBox6, .handler = False})
        IndexList.Add(New TabIndexItem With {.kontrol = TextBox9, .handler = True})
        IndexList.Add(New TabIndexItem With {.kontrol = CB_IS_SUBE, .handler = False})
        IndexList.Add(New TabIndexItem With {.kontrol = XGrid1, .handler = True})
        IndexList.Add(New TabIndexItem With {.kontrol = BFis_Kaydet, .handler = False})
        IndexList.Add(New TabIndexItem With {.kontrol = H_Combo, .handler = True})
        IndexList.Add(New TabIndexItem With {.kontrol = H_Islem, .handler = False})
        TabIndexAyarla(IndexList)

    End Sub

    Private Sub MenuItem20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        NULA(XGrid1, XGrid1.X_Secili_Satir, "skod")
        ' The stock card opens inside F_ANA. TextBox1 is filled with the selected grid row's skod
        ' after Show, and only then is B_BUL clicked.
        Dim Stok_Kart_ As New STOK
        Stok_Kart_.MdiParent = F_ANA
        Stok_Kart_.Show()
        Stok_Kart_.TextBox1.Text = NULA(XGrid1, XGrid1.X_Secili_Satir, "skod")
        Stok_Kart_.B_BUL.PerformClick()
    End Sub
End Class
