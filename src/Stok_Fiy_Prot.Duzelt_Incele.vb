' Reads one price protocol and loads it into the edit tab for changing or viewing. Kayit_Oku
' returns the protocol joined to its customer and stock, under the same aliases the list grid
' uses. Duzelt_Incele resolves the id, reads the row, switches to the edit tab and fills every
' field. It leaves KKON marked as an existing record holding the protocol id, which the save
' handler reads to choose between update and insert.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class Stok_Fiy_Prot
    Inherits System.Windows.Forms.Form

    ''' <summary>ID numaralı fiyat protokolü, listenin (B_BUL) alan adlarıyla; cari ve stok kod / adlarıyla birlikte.</summary>
    Public Function Kayit_Oku(ByVal ID As Long) As DataTable
        ' The left outer joins keep the protocol row even when its customer or stock id matches
        ' nothing, such as 0. The customer and stock code and name columns then come back NULL.
        Dim SQL As String = "SELECT P.a_id, P.a_key, P.a_kod AS KOD, P.a_adi AS ADI, P.a_btarih AS BTAR, P.a_starih AS STAR, P.a_tur AS TUR, P.a_cari_id AS CID," &
            " C.a_kod AS CKOD, C.a_adi AS CADI, P.a_cgrup AS CGRUP, P.a_stok_id AS SID, S.a_kod AS SKOD, S.a_adi AS SADI, P.a_grup5 AS SGRP5, P.a_fiypol AS FPOL," &
            " P.a_fiyat AS SFIY, P.a_tumcari, P.a_tumstok, P.a_seviye, P.a_isk, P.a_isk1, P.a_isk2, P.a_isk3, P.a_isk4, P.a_isk5, P.a_grup1, P.a_grup2, P.a_grup3, P.a_grup4" &
            " FROM " & KUL.tfrm & "stokfiypro AS P LEFT OUTER JOIN " & KUL.tfrm & "cari AS C ON P.a_cari_id = C.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "stok AS S ON P.a_stok_id = S.a_id WHERE P.a_id = @ID"
        FARE(Me, 1)
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, SQL, "@ID", ID)
        FARE(Me, 0)
        Return DT
    End Function

    ''' <summary>
    ''' DI "D" protokolü düzeltmek, başka değer yalnız incelemek için (kaydet düğmesi gizli) açar; ID 0 ise
    ''' listede seçili satır (Stok_Beden.Duzelt_Incele gibi).
    ''' </summary>
    Public Sub Duzelt_Incele(ByVal DI As String, ByVal ID As Long)
        ' An id of 0 means the selected grid row is used. Any exception while reading it leaves
        ' the id at 0, so the warning below is shown.
        If ID = 0 Then
            Try
                ID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
            Catch ex As Exception
                ID = 0
            End Try
        End If
        If ID = 0 Then
            MKUTU("Düzeltilmek / İncelenmek  istenilen kayıt seçilmemiş.", "T", "Uyarı")
            Exit Sub
        End If
        Dim T As DataTable = Kayit_Oku(ID)
        If T.Rows.Count = 0 Then
            MKUTU("Düzeltilmek / İncelenmek istenilen kayıt bulunamıyor.", "T", "Uyarı")
            Exit Sub
        End If
        ' TabControl1_Selecting cancels tab changes while TAB_IZIN is off. It is turned on only
        ' around this one switch to the edit page.
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        TAB_IZIN = False
        ' In view mode the save button is hidden, so the loaded values cannot be written back.
        B_KAYDET.Visible = (DI = "D")
        ' The existing-record text and the id in KKON.Tag make B_KAYDET run an UPDATE on this row
        ' rather than an INSERT.
        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red
        KKON.Tag = NULN(T, 0, "a_id")
        TM_KOD.Metin.Text = NULA(T, 0, "KOD")
        TM_ADI.Metin.Text = NULA(T, 0, "ADI")
        TB_BTAR.TextBox1.Text = TTAR.KTAR(NULA(T, 0, "BTAR"))
        TB_STAR.TextBox1.Text = TTAR.KTAR(NULA(T, 0, "STAR"))
        ComboBox1.Text = NULA(T, 0, "TUR")
        ' The Tag holds the customer id that is saved, while the box shows only the code.
        TB_CID.Metin.Text = NULA(T, 0, "CKOD") : TB_CID.Metin.Tag = NULN(T, 0, "CID") : LB_CID.Text = NULA(T, 0, "CADI")
        TM_CGRUP.Text = NULA(T, 0, "CGRUP")
        TB_SID.Metin.Text = NULA(T, 0, "SKOD") : TB_SID.Metin.Tag = NULN(T, 0, "SID") : LB_SID.Text = NULA(T, 0, "SADI")
        ' a_fiypol holds the price list's index in ComboBox4 (B_KAYDET writes SelectedIndex).
        If NULN(T, 0, "FPOL") >= 0 And NULN(T, 0, "FPOL") < ComboBox4.Items.Count Then ComboBox4.SelectedIndex = NULN(T, 0, "FPOL")
        TN_SFIY.TextBox1.Text = NULD(T, 0, "SFIY")
        TextBox81.Text = NULA(T, 0, "SGRP5")
        CheckBox1.Checked = (NULN(T, 0, "a_tumcari") = 1)
        CheckBox2.Checked = (NULN(T, 0, "a_tumstok") = 1)
        ' The boxes and columns are paired by position, in the same order as @I0 to @I5 in the
        ' save handler.
        Dim ISK() As TNsayi = {TNsayi1, TNsayi2, TNsayi3, TNsayi4, TNsayi5, TNsayi6}
        Dim ALAN() As String = {"a_isk", "a_isk1", "a_isk2", "a_isk3", "a_isk4", "a_isk5"}
        For I As Integer = 0 To ISK.Length - 1
            ISK(I).TextBox1.Text = NULD(T, 0, ALAN(I))
        Next
        SGruplar1.G1.Text = NULA(T, 0, "a_grup1")
        SGruplar1.G2.Text = NULA(T, 0, "a_grup2")
        SGruplar1.G3.Text = NULA(T, 0, "a_grup3")
        SGruplar1.G4.Text = NULA(T, 0, "a_grup4")
        TM_KOD.Focus()
    End Sub

End Class
