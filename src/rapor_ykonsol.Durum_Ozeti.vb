Imports eyaz.eyazdll4

Partial Public Class rapor_ykonsol
    ''' <summary>
    ''' The process number (a_kod) of document (TUR, ID) that a row of the console points at, looked
    ''' up as STOK.ID_TO_KOD does: the stock voucher (stkhmas), else the sales (stkcmas) or purchase
    ''' (stkgmas) document; "" when none holds it.
    ''' </summary>
    Private Function ID_TO_KOD(ByVal TUR As Long, ByVal ID As Long) As String
        Dim KOD As String = NULA(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_kod FROM " & KUL.tper & "stkhmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID), 0, "a_kod")
        If KOD = "" Then KOD = ID_TO_KOD_SCM(TUR, ID)
        If KOD = "" Then KOD = ID_TO_KOD_SGM(TUR, ID)
        Return KOD
    End Function

    ''' <summary>The amount of one query's first cell; 0 when it gives none.</summary>
    Private Function Tutar_Al(ByVal SQL As String, ParamArray Prm() As Object) As Double
        Return NULD(Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, Prm), 0, "T")
    End Function

    ''' <summary>The cheque and note groups of the console's lists (DG1 to DG4): group and states, as CekSenetYukle selects them.</summary>
    Private Shared ReadOnly CekSenet_Sart() As String = {"a_grpid = 3 AND a_durum = 2", "a_grpid = 1 AND a_durum IN (1, 5, 6)", "a_grpid = 4 AND a_durum = 3", "a_grpid = 2 AND a_durum IN (1, 5, 6)"}

    ''' <summary>
    ''' The amount-weighted average due date of the cheques and notes of the given groups; the end of
    ''' the period when there are none.
    ''' </summary>
    Private Function Ortalama_Vade(ByVal ParamArray Gruplar() As Integer) As String
        Dim Sart As String = String.Join(" OR ", Gruplar.Select(Function(g) "(" & CekSenet_Sart(g) & ")"))
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_vadetar, a_dtut FROM " & KUL.tper & "cskart WHERE (" & Sart & ") AND a_vadetar IS NOT NULL")
        Dim Bugun As Date = CDate(Ttextbox2.TextBox1.Text)
        Dim Toplam As Double = 0, Gun As Double = 0
        For I As Integer = 0 To DT.Rows.Count - 1
            Toplam += NULD(DT, I, "a_dtut")
            Gun += NULD(DT, I, "a_dtut") * DateDiff(DateInterval.Day, Bugun, CDate(DT.Rows(I)("a_vadetar")))
        Next
        If Toplam = 0 Then Return Bugun.ToString("dd.MM.yyyy")
        Return Bugun.AddDays(Math.Round(Gun / Toplam)).ToString("dd.MM.yyyy")
    End Function

    ''' <summary>
    ''' The general position at the end of the period, the summary that the console prints (SimpleButton2):
    ''' cash and bank balances (their movements up to the end date), the four cheque and note lists' totals,
    ''' the debtor and creditor account totals (the cards' balances), and the average due dates of what is
    ''' to be received (customers' cheques and notes), paid (own ones) and of both.
    ''' </summary>
    Private Sub Genel_Durum()
        Dim P As String = KUL.tper, F As String = "##,###.#0"
        Dim Son As String = Ttextbox2.TarihUk
        Try
            Label35.Text = Format(Tutar_Al("SELECT SUM(CASE WHEN a_gc = N'G' THEN a_mebla ELSE -a_mebla END) AS T FROM " & P & "nakitgc WHERE a_kasa_id <> 0 AND a_tarih <= @SON", "@SON", Son), F)
            Label38.Text = Format(Tutar_Al("SELECT SUM(CASE WHEN a_gc = N'G' THEN a_mebla ELSE -a_mebla END) AS T FROM " & P & "nakitgc WHERE a_banka_id <> 0 AND a_tarih <= @SON", "@SON", Son), F)
            Dim CS() As Label = {Label40, Label42, Label44, Label46}
            For I As Integer = 0 To 3
                CS(I).Text = Format(Tutar_Al("SELECT SUM(a_dtut) AS T FROM " & P & "cskart WHERE " & CekSenet_Sart(I)), F)
            Next
            Label49.Text = Format(Tutar_Al("SELECT SUM(a_bakiye) AS T FROM " & KUL.tfrm & "cari WHERE a_bakiyetur = N'B'"), F)
            Label51.Text = Format(Tutar_Al("SELECT SUM(a_bakiye) AS T FROM " & KUL.tfrm & "cari WHERE a_bakiyetur = N'A'"), F)
            Label55.Text = Ortalama_Vade(1, 3)
            Label58.Text = Ortalama_Vade(0, 2)
            Label57.Text = Ortalama_Vade(0, 1, 2, 3)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    ''' <summary>The personnel's cash movements of the period (nakitgc rows of a staff member) for DG9, laid out as the account movements of DG7.</summary>
    Private Sub Personel_Hareket()
        Dim P As String = KUL.tper
        Dim SQL As String = "SELECT N.a_tur, N.a_id, N.a_tarih, N.a_islemno, N.a_belgeno, N.a_mebla, N.a_ack," &
            " CASE WHEN N.a_gc = N'G' THEN N.a_mebla ELSE 0 END AS Borc, CASE WHEN N.a_gc = N'C' THEN N.a_mebla ELSE 0 END AS Alacak," &
            " PER.a_kod, PER.a_adi, M.a_adi AS ISLEM" &
            " FROM " & P & "nakitgc AS N INNER JOIN " & KUL.tfrm & "personel AS PER ON N.a_personel_id = PER.a_id" &
            " LEFT OUTER JOIN " & P & "maxid AS M ON N.a_tur = M.a_id" &
            " WHERE N.a_personel_id <> 0 AND N.a_tarih BETWEEN @ILK AND @SON ORDER BY N.a_tarih"
        Try
            DG9.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, "@ILK", Ttextbox1.TarihUk, "@SON", Ttextbox2.TarihUk)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    ''' <summary>The general position as a bar chart (Chart1), one bar a line of the summary; its table is what the printed console takes.</summary>
    Private Sub chart_demo()
        Dim DT As New DataTable
        DT.Columns.Add("a_adi", GetType(String))
        DT.Columns.Add("a_tutar", GetType(Double))
        Dim Satirlar As Object(,) = {{"Kasa", Label35}, {"Banka", Label38}, {"Ödeme Çekleri", Label40}, {"Tahsil Çekleri", Label42},
                                     {"Ödeme Senetleri", Label44}, {"Tahsil Senetleri", Label46}, {"Borçlu Cariler", Label49}, {"Alacaklı Cariler", Label51}}
        Dim S As New DevExpress.XtraCharts.Series(Sozlukde_Bul("Genel Durum", L_LISAN), DevExpress.XtraCharts.ViewType.Bar)
        For I As Integer = 0 To Satirlar.GetLength(0) - 1
            Dim Ad As String = Sozlukde_Bul(CStr(Satirlar(I, 0)), L_LISAN)
            Dim Deger As Double = Val(V_SIL(CType(Satirlar(I, 1), Label).Text))
            DT.Rows.Add(Ad, Deger)
            S.Points.Add(New DevExpress.XtraCharts.SeriesPoint(Ad, Deger))
        Next
        S.Label.Visible = True
        Chart1.Series.Clear()
        Chart1.Series.Add(S)
        Chart1.DataSource = DT
    End Sub
End Class
