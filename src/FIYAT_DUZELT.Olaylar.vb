Imports eyaz
Imports eyaz.eyazdll4

''' <summary>
''' The remaining group updates of the price / card update screen (Grup Bilgi Güncelleme tab): each
''' writes its box's value to the stock cards ticked in the list (a_sec), as the other Güncelle
''' buttons of the tab do, and tells how many were changed; the price update of the Fiyat / Seviye tab, the list's
''' Kaydet and Kapat, and the stock pickers of the search tab's code and barcode ranges.
''' </summary>
Partial Public Class FIYAT_DUZELT

    ''' <summary>The designer's constructor: the controls are made here, before Load reads them.</summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>Writes "SET ..." (with its parameters) to every ticked stock card; asks first, returns how many were written.</summary>
    Private Function Secili_Stok_Guncelle(ByVal SetKismi As String, ByVal ParamArray Prm() As Object) As Long
        Dim Adet As Long = 0
        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then Return -1
        FARE(Me, 1)
        For i As Integer = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULA(i, "a_sec") = True Then
                Dim P As New List(Of Object)(Prm)
                P.AddRange({"@ID", NULN(XGrid1, i, "a_id"), "@MUSER", Val(KUL.KOD), "@MDATE", Now.Date})
                Adet += SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET " & SetKismi & ", a_muser = @MUSER, a_mdate = @MDATE WHERE a_id = @ID", P.ToArray())
            End If
        Next
        FARE(Me, 0)
        SORU("Uyarı", Sozlukde_Bul("Grup güncellemesi tamamlandı ", L_LISAN) & Adet & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
        Return Adet
    End Function

    ''' <summary>Stok Grup 1 to 4 from the group picker beside it.</summary>
    Private Sub SimpleButton28_Click(sender As Object, e As EventArgs) Handles SimpleButton28.Click
        Secili_Stok_Guncelle("a_grup1 = @G1, a_grup2 = @G2, a_grup3 = @G3, a_grup4 = @G4",
                             "@G1", Trim(SGruplar2.G1.Text), "@G2", Trim(SGruplar2.G2.Text), "@G3", Trim(SGruplar2.G3.Text), "@G4", Trim(SGruplar2.G4.Text))
    End Sub

    Private Sub SimpleButton22_Click(sender As Object, e As EventArgs) Handles SimpleButton22.Click
        Secili_Stok_Guncelle("a_grup7 = @DEGER", "@DEGER", ComboBox14.Text)
    End Sub

    Private Sub SimpleButton23_Click(sender As Object, e As EventArgs) Handles SimpleButton23.Click
        Secili_Stok_Guncelle("a_uretim = @DEGER", "@DEGER", Val(CB_Uretim.SelectedValue & ""))
    End Sub

    Private Sub SimpleButton29_Click(sender As Object, e As EventArgs) Handles SimpleButton29.Click
        Secili_Stok_Guncelle("a_baskiyili = @DEGER", "@DEGER", CDate(TbTarih4.TextBox1.Text))
    End Sub

    ''' <summary>Web Aktif Pasif: published on the web (a_webyay 1) or not (0).</summary>
    Private Sub SimpleButton6_Click_1(sender As Object, e As EventArgs) Handles SimpleButton6.Click
        Secili_Stok_Guncelle("a_webyay = @DEGER", "@DEGER", If(ComboBox28.Text = XL_Aktif, 1, 0))
    End Sub

    ''' <summary>Öz Nitelik Ekle / Sil: the ticked attributes are given to (or taken from) the ticked stock cards.</summary>
    Private Sub Oznitelik_Isle(ByVal Ekle As Boolean)
        Dim Nitelikler As String = CBM_OzNitelik2.X_Secilenler("ID")
        If Nitelikler = "" Then Exit Sub
        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then Exit Sub
        Dim Adet As Long = 0
        FARE(Me, 1)
        For i As Integer = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULA(i, "a_sec") = True Then
                For Each NIT As String In Nitelikler.Split(","c)
                    SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "stok_oznitelikveri WHERE a_nit_id = @NIT AND a_stok_id = @STOK", "@NIT", Val(NIT), "@STOK", NULN(XGrid1, i, "a_id"))
                    If Ekle Then SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stok_oznitelikveri (a_nit_id, a_stok_id) VALUES (@NIT, @STOK)", "@NIT", Val(NIT), "@STOK", NULN(XGrid1, i, "a_id"))
                Next
                Adet += 1
            End If
        Next
        FARE(Me, 0)
        SORU("Uyarı", Sozlukde_Bul("Grup güncellemesi tamamlandı ", L_LISAN) & Adet & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
    End Sub

    Private Sub SimpleButton27_Click(sender As Object, e As EventArgs) Handles SimpleButton27.Click
        Oznitelik_Isle(True)
    End Sub

    Private Sub SimpleButton30_Click(sender As Object, e As EventArgs) Handles SimpleButton30.Click
        Oznitelik_Isle(False)
    End Sub

    ''' <summary>Yazar Kasa Fiyat Değişimi (E / H, ComboBox17) to the ticked stock cards.</summary>
    Private Sub SimpleButton26_Click(sender As Object, e As EventArgs) Handles SimpleButton26.Click
        Secili_Stok_Guncelle("a_ykfiydeg = @DEGER", "@DEGER", ComboBox17.Text)
    End Sub

    ''' <summary>
    ''' A click on a cell opens its editor; on the selection (a_sec, a column the list keeps read-only) it ticks or unticks
    ''' the card, as the integration lists' click does.
    ''' </summary>
    Private Sub XGrid1_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid1.XGrid_RowCellClick
        If e.Column IsNot Nothing AndAlso e.Column.FieldName = "a_sec" Then XGrid1.GridView1.SetRowCellValue(e.RowHandle, "a_sec", Not e.CellValue = True) Else XGrid1.GridView1.ShowEditor()
    End Sub

    ''' <summary>
    ''' Fiyatları Güncelle: on the ticked stock cards (a_sec) Güncellenecek Fiyat (ComboBox1) becomes Kaynak Fiyat (ComboBox3: a
    ''' card price, a price from the movements, FIYAT_BUL_X's kind; or "Değer" alone) changed by İşlem (ComboBox2) with Değer
    ''' (TextBox7). CheckBox5 skips a card whose source price is 0, CheckBox8 keeps a greater price already there, CheckBox12
    ''' turns a card price kept in a foreign currency into TL at today's rate.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim Hedefler() As String = {"a_afiyat", "a_sfiyat", "a_ofiyat1", "a_ofiyat2", "a_ofiyat3", "a_ofiyat4", "a_ofiyat5", "a_ofiyat6", "a_intpfiyat", "a_intvfiyat"}
        ' the kind of each Kaynak Fiyat item; -1: the listed İnt.Piy.Fiy. column
        Dim Turler() As Integer = {1, 0, 3, 2, 7, 6, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, -1, -1, 13}
        Dim HEDEF As String = Hedefler(ComboBox1.SelectedIndex), KAYNAK As Integer = ComboBox3.SelectedIndex
        Dim KURID As String = If(KAYNAK < 2, "a_" & {"af", "sf"}(KAYNAK) & "kurid", If(KAYNAK >= 6 And KAYNAK <= 11, "a_ofkurid" & (KAYNAK - 5), ""))
        Dim DEGER As Double = Val(TextBox7.Text), SAY2 As Long = 0
        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then TextBox7.Focus() : Exit Sub
        FARE(Me, 1)
        For SAY1 As Integer = 0 To XGrid1.Rows.Count - 1
            If Not XGrid1.X_NULA(SAY1, "a_sec") = True Then Continue For
            Dim FIYAT As Double = DEGER
            If ComboBox3.Text <> "Değer" Then
                Dim K As Double = If(Turler(KAYNAK) < 0, XGrid1.X_NULD(SAY1, Hedefler(KAYNAK - 8)), FIYAT_BUL_X(Turler(KAYNAK), NULA(XGrid1, SAY1, "a_kod"), "", TTAR.TARIH))
                If CheckBox5.Checked And K = 0 Then Continue For
                If CheckBox12.Checked And KURID <> "" Then K *= Kur_Getir(VT_BILGI(KUL.tfrm & "stok", "a_id", KURID, NULN(XGrid1, SAY1, "a_id")), TTAR.TARIH, "S")
                Select Case ComboBox2.Text
                    Case "(%)+" : FIYAT = K + K * DEGER / 100
                    Case "(%)-" : FIYAT = K - K * DEGER / 100
                    Case "+" : FIYAT = K + DEGER
                    Case "-" : FIYAT = K - DEGER
                    Case "*" : FIYAT = K * DEGER
                    Case "/" : FIYAT = K / DEGER
                End Select
            End If
            If CheckBox8.Checked And XGrid1.X_NULD(SAY1, HEDEF) > FIYAT Then Continue For
            SAY2 += SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET " & HEDEF & " = @FIYAT, a_muser = @MUSER, a_mdate = @MDATE, a_mtime = @MTIME WHERE a_id = @ID",
                "@FIYAT", FIYAT, "@MUSER", Val(KUL.KOD), "@MDATE", Now.Date, "@MTIME", Now.ToShortTimeString, "@ID", NULN(XGrid1, SAY1, "a_id"))
        Next
        FARE(Me, 0)
        SORU("Uyarı", Sozlukde_Bul("Fiyat güncellemesi tamamlandı ", L_LISAN) & SAY2 & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
        TextBox7.Focus()
        Button1_Click(sender, e)
    End Sub

    ''' <summary>Kaydet: what was typed into the list's open columns on the rows the grid marked "X" is written to their stock cards.</summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        XGrid1.GridView1.CloseEditor()
        Dim ADET As Long = 0
        FARE(Me, 1)
        For S As Integer = 0 To XGrid1.Rows.Count - 1
            If NULA(XGrid1, S, "bos") <> "X" Then Continue For
            Dim SET_ As New List(Of String), PRM As New List(Of Object)
            For Each C As DevExpress.XtraGrid.Columns.GridColumn In XGrid1.GridView1.Columns
                If Not C.OptionsColumn.AllowEdit OrElse C.FieldName = "bos" Then Continue For
                PRM.AddRange({"@P" & SET_.Count, XGrid1.GridView1.GetRowCellValue(S, C.FieldName)})
                SET_.Add(C.FieldName & " = @P" & SET_.Count)
            Next
            PRM.AddRange({"@MUSER", Val(KUL.KOD), "@MDATE", Now.Date, "@MTIME", Now.ToShortTimeString, "@ID", NULN(XGrid1, S, "a_id")})
            ADET += SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET " & String.Join(", ", SET_) & ", a_muser = @MUSER, a_mdate = @MDATE, a_mtime = @MTIME WHERE a_id = @ID", PRM.ToArray())
        Next
        FARE(Me, 0)
        SORU("Uyarı", ADET & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
        Button1_Click(sender, e)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Close()
    End Sub

    ''' <summary>The "..." beside the code range (TextBox1, TextBox2) and the barcode range (TextBox3, TextBox4): the stock list fills the box.</summary>
    Private Sub Stok_Kutusu_Sec(ByVal Kutu As TextBox, ByVal Barkod As Boolean)
        Dim SS As New STOK_Y
        SS.STU = ""
        SS.ShowDialog()
        If Trim(SS.KOD) <> "" Then Kutu.Text = If(Barkod, SS.BARKOD, SS.KOD)
        SS.Dispose()
        Kutu.Focus()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Stok_Kutusu_Sec(TextBox1, False)
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Stok_Kutusu_Sec(TextBox2, False)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Stok_Kutusu_Sec(TextBox3, True)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Stok_Kutusu_Sec(TextBox4, True)
    End Sub

End Class
