' Three jobs live here. One ticks or unticks the a_sec column on every grid row. One writes a
' chosen accounting code into the ticked stock rows. One works out unit costs from each ticked
' stock's movement history on a worker thread. The a_sec tick is the selection that both the bulk
' code update and the cost run read. Maliyet_Hesabi touches the grid only through Invoke and
' BeginInvoke, and Panel1 is re-enabled at its end.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class FIYAT_DUZELT
    Inherits System.Windows.Forms.Form

    ''' <summary>Listedeki bütün stokları seçer (a_sec işaretlenir).</summary>
    Public Sub T_Sec()
        Sec_Isaretle(True)
    End Sub

    ''' <summary>Listedeki bütün seçimleri kaldırır.</summary>
    Public Sub T_Secme()
        Sec_Isaretle(False)
    End Sub

    ''' <summary>
    ''' Rows are addressed by position 0 to Count-1, so an empty grid leaves the loop unrun.
    ''' </summary>
    Private Sub Sec_Isaretle(ByVal Deger As Boolean)
        For S As Integer = 0 To XGrid1.Rows.Count - 1
            XGrid1.GridView1.SetRowCellValue(S, "a_sec", Deger)
        Next
    End Sub

    ''' <summary>
    ''' Muhasebe Kodları sekmesinin ikinci grubu: sıra, düğmenin yanındaki kod kutusunu ve stok kartındaki
    ''' alanını seçer (1 üretimden giriş, 2 alım iadeleri, 3 diğer girişler, 4 sarflar, 5 fireler, 6 satış
    ''' iadeleri, 7 alınan fiyat farkı, 8 verilen fiyat farkı); seçili stoklara yazılır (Button25 gibi).
    ''' </summary>
    Public Sub Stok_MuhKod_Guncelle(ByVal Sira As Integer)
        ' Slot 0 is a placeholder, so Sira indexes both arrays directly, and they must stay
        ' aligned; for example, Sira 4 pairs a_msarf with HL_LISTE11.
        Dim Alanlar() As String = {"", "a_muretim_giris", "a_malim_iade", "a_mdiger_giris", "a_msarf", "a_mfire", "a_msatis_iade", "a_mafiyatfarki", "a_msfiyatfarki"}
        Dim Kutular() As Object = {Nothing, HL_LISTE5, HL_LISTE4, HL_LISTE7, HL_LISTE11, HL_LISTE10, HL_LISTE9, HL_LISTE8, HL_LISTE6}
        ' An index outside 1 to 8 returns without any prompt or update.
        If Sira < 1 Or Sira > 8 Then Exit Sub
        Dim HL = Kutular(Sira)
        Dim KOD As String = HL.T_Kod.Text
        If KOD = "" Then
            If SORU("Uyarı", "Kodları boş olarak güncelleyeceğinizden eminmisiniz ?", "HE") = XL_Hayir Then HL.Focus() : Exit Sub
        End If
        ' Only an account whose a_tur is "A" is refused; other types pass to the bulk update.
        Dim TMKOD As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_tur FROM " & KUL.tfrm & "muhpln WHERE a_kod = @KOD", "@KOD", KOD)
        If NULA(TMKOD, 0, "a_tur") = "A" Then
            MKUTU("Ana Hesap Seçilemez", "T", "Uyarı") : Exit Sub
        End If
        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then HL.Focus() : Exit Sub
        Dim ADET As Long = 0
        FARE(Me, 1)
        For S As Integer = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULA(S, "a_sec") = True Then
                ' The column name comes from the fixed Alanlar array while every value is a
                ' parameter, and ADET sums what Calistir returns for each statement.
                ADET += SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET " & Alanlar(Sira) & " = @KOD, a_muser = @KUL, a_mdate = @TAR, a_mtime = @SAAT WHERE a_id = @ID",
                    "@KOD", KOD, "@KUL", Val(KUL.KOD), "@TAR", Now.Date, "@SAAT", Now.ToShortTimeString, "@ID", XGrid1.X_NULN(S, "a_id"))
            End If
        Next
        FARE(Me, 0)
        SORU("Uyarı", HL.T_BASLIK.Text & " " & Sozlukde_Bul("Muhasebe Kod güncellemesi tamamlandı ", L_LISAN) & ADET & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
        HL.Focus()
    End Sub

    ''' <summary>
    ''' Button31'in başlattığı iş parçacığı: seçili her stok için kesinleşmiş stok hareketlerinden (stkhdet,
    ''' tarih sırasıyla) seçilen yöntemlerin birim maliyetini bulur ve stok kartına tarihiyle yazar:
    ''' FIFO (a_mailkgilkc) çıkışların tükettiği en eski girişten sonra kalan ilk girişin fiyatı, LIFO
    ''' (a_masongilkc) son girişin fiyatı, ağırlıklı ortalama (a_maagort) girişlerin tutar/miktarı, yürüyen
    ''' ortalama (a_mayuragort) her girişte yeniden hesaplanan ortalama; üretim seçiliyse ürün ağacından
    ''' (URUN_AGACI). Sonunda panel yeniden açılır.
    ''' </summary>
    Public Sub Maliyet_Hesabi()
        Dim IDLER As New List(Of Long)
        Dim ADET As Long = 0
        Try
            ' The ticked ids are copied on the UI thread first, so the database loop that follows
            ' never reads the grid from this thread.
            Me.Invoke(Sub()
                          For S As Integer = 0 To XGrid1.Rows.Count - 1
                              If XGrid1.X_NULA(S, "a_sec") = True Then IDLER.Add(XGrid1.X_NULN(S, "a_id"))
                          Next
                      End Sub)
            For Each ID As Long In IDLER
                ' This ordering fixes the sequence that the FIFO walk, the last price and the
                ' moving average all depend on.
                Dim H As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_gc, a_mik, a_brmfiy, a_tutar FROM " & KUL.tper & "stkhdet" &
                    " WHERE a_stok_id = @ID ORDER BY a_tarih, a_tur, a_id, a_sira", "@ID", ID)
                Dim Girisler As New List(Of Double()) ' miktar, birim fiyat
                Dim CikanMik As Double = 0, GirMik As Double = 0, GirTut As Double = 0, Eldeki As Double = 0, Yur As Double = 0, Son As Double = 0
                For S As Integer = 0 To H.Rows.Count - 1
                    Dim MIK As Double = NULD(H, S, "a_mik")
                    ' The price is a_tutar divided by a_mik when both are non-zero, otherwise
                    ' a_brmfiy; for example, quantity 4 with total 50 gives 12.5.
                    Dim FIY As Double = If(MIK <> 0 And NULD(H, S, "a_tutar") <> 0, NULD(H, S, "a_tutar") / MIK, NULD(H, S, "a_brmfiy"))
                    ' Any a_gc other than "G" is handled as an output.
                    If NULA(H, S, "a_gc") = "G" Then
                        Girisler.Add(New Double() {MIK, FIY})
                        GirMik += MIK : GirTut += MIK * FIY : Son = FIY
                        ' For example, 10 on hand at 5 plus a receipt of 10 at 7 gives (50+70)/20
                        ' = 6; when the stock on hand would reach 0, Yur keeps its previous value.
                        If Eldeki + MIK <> 0 Then Yur = (Eldeki * Yur + MIK * FIY) / (Eldeki + MIK)
                        Eldeki += MIK
                    Else
                        CikanMik += MIK : Eldeki -= MIK
                    End If
                Next
                ' Outputs are taken from the oldest receipts first: receipts of 10 at 5 and 10 at
                ' 7 with 12 out leave Kalan 2 inside the second receipt, so Fifo is 7. If outputs
                ' use up every receipt, Fifo stays at the last receipt price.
                Dim Fifo As Double = Son, Kalan As Double = CikanMik
                For Each G As Double() In Girisler
                    If Kalan < G(0) Then Fifo = G(1) : Exit For
                    Kalan -= G(0)
                Next
                ' A stock with no receipts gets an average of 0.
                Dim Ort As Double = If(GirMik <> 0, GirTut / GirMik, 0)
                Dim SET_ As New List(Of String), PRM As New List(Of Object)
                ' Each ticked method adds its own column pair, and every pair shares @TAR, which
                ' is added once below.
                If CX_FIFO Then SET_.Add("a_mailkgilkc = @FIFO, a_mailkgilkctar = @TAR") : PRM.AddRange({"@FIFO", kurus(Fifo, 4)})
                If CX_LIFO Then SET_.Add("a_masongilkc = @LIFO, a_masongilkctar = @TAR") : PRM.AddRange({"@LIFO", kurus(Son, 4)})
                If CX_ORTA Then SET_.Add("a_maagort = @ORTA, a_maagorttar = @TAR") : PRM.AddRange({"@ORTA", kurus(Ort, 4)})
                If CX_YURORTA Then SET_.Add("a_mayuragort = @YUR, a_mayuragorttar = @TAR") : PRM.AddRange({"@YUR", kurus(Yur, 4)})
                If SET_.Count > 0 Then
                    PRM.AddRange({"@TAR", Now.Date, "@ID", ID})
                    ADET += SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET " & String.Join(", ", SET_) & " WHERE a_id = @ID", PRM.ToArray())
                End If
                If CX_URETIM Then
                    ' The product-tree result adds to ADET only when no UPDATE ran for this stock,
                    ' so a stock the UPDATE already counted is not counted again.
                    If URUN_AGACI(ID, CX_FIFO, CX_LIFO, CX_ORTA) And SET_.Count = 0 Then ADET += 1
                End If
            Next
        Finally
            ' Because this sits in Finally, the panel is re-enabled and the count reached so far
            ' is shown even if the loop throws; BeginInvoke posts the work to the UI thread
            ' without waiting for it.
            Me.BeginInvoke(Sub()
                               Panel1.Enabled = True
                               MKUTU(Sozlukde_Bul("Maliyet hesabı tamamlandı. ", L_LISAN) & ADET & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T", "Bilgi")
                           End Sub)
        End Try
    End Sub

End Class
