Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class rapor_tahliste
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kullanıcının tahsilat listesi satırları (tbl_gtahsilatliste, bizeodeme_goster / bizimodeme_goster doldurur)
    ''' carinin kodu, adı ve vadeye göre gecikme günü (bugün − vade, vadesi gelmemişse 0) ile.
    ''' </summary>
    Private Function Liste_Satirlari() As DataTable
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT T.a_cari_id, C.a_kod AS cari_kod, C.a_adi AS cari_adi, T.a_tur, T.a_id, T.a_bno," &
            " T.a_tarih, T.a_vadetarihi, T.a_tuttop, T.a_odenetop, T.a_kalantop, T.a_ack FROM tbl_gtahsilatliste AS T INNER JOIN " & KUL.tfrm &
            "cari AS C ON T.a_cari_id = C.a_id WHERE T.a_user = @KUL ORDER BY C.a_kod, T.a_vadetarihi", "@KUL", Val(KUL.KOD))
        DT.Columns.Add("gecgun", GetType(Double))
        For Each R As DataRow In DT.Rows
            Dim G As Double = 0
            If Not IsDBNull(R("a_vadetarihi")) Then G = Math.Max(0, DateDiff(DateInterval.Day, CDate(R("a_vadetarihi")), Now.Date))
            R("gecgun") = G
        Next
        Return DT
    End Function

    Private Sub Rapor_Ac(ByVal VERI As DataTable, ByVal Dosya As String)
        VERI.TableName = "VERI"
        VERI.Columns.Add("firma", GetType(String), "'" & KUL.FIRAD.Replace("'", "''") & "'")
        Dim F As New FR_Goster
        F.R_TUR = "DATA" : F.R_DOSYA = Dosya : F.R_VERI = VERI : F.R_SQL = ""
        F.MdiParent = F_ANA
        F.Show()
    End Sub

    ''' <summary>Rapor türleri (ComboBox5), Button3'ün karşılaştırdığı sözlük metinleriyle.</summary>
    Private Sub rapor_tahliste_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each T As String In {"Detaylı", "Gruplu", "Haftalık", "Aylık", "Adat", "Vade Farkı"}
            ComboBox5.Items.Add(Sozlukde_Bul(T, L_LISAN))
        Next
        ComboBox5.SelectedIndex = 0
        ComboBox2.Items.AddRange({Sozlukde_Bul("Gün", L_LISAN), Sozlukde_Bul("Tarih", L_LISAN)})
        ComboBox2.SelectedIndex = 0
        ComboBox3.Items.AddRange({">=", ">", "<=", "<", "="})
        ComboBox3.SelectedIndex = 0
        ComboBox6.Items.AddRange({"", ">=", ">", "<=", "<", "="})
    End Sub

    ''' <summary>
    ''' Listele: kullanıcının önceki listesini siler, seçili cariyi (TextBox1) ya da RadioButton2 ile
    ''' hesap türü (TextBox20) / grubu (TextBox21) tutan carileri, yoksa tüm carileri bizimodeme ile
    ''' tbl_gtahsilatliste'ye yazar ve bizimodeme_goster ile gösterir.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        FARE(Me, 1)
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_gtahsilatliste WHERE a_user = @KUL", "@KUL", Val(KUL.KOD))
        Dim SQL As String = "SELECT a_id FROM " & KUL.tfrm & "cari WHERE 1 = 1"
        If TextBox1.Text <> "" Then SQL &= " AND a_kod = @KOD"
        If RadioButton2.Checked And TextBox20.Text <> "" Then SQL &= " AND a_htur = @HT"
        If RadioButton2.Checked And TextBox21.Text <> "" Then SQL &= " AND a_hgrp = @HG"
        For Each R As DataRow In SqlServer.Veritabani.Tablo(B_SQL, SQL & " ORDER BY a_kod", "@KOD", TextBox1.Text, "@HT", TextBox20.Text, "@HG", TextBox21.Text).Rows
            bizimodeme(CLng(R("a_id")))
        Next
        Label7.Text = "0"
        bizimodeme_goster()
        FARE(Me, 0)
    End Sub

    ''' <summary>Detaylı: her belge satırı, tutar, ödenen, kalan ve gecikme günüyle.</summary>
    Sub detay()
        Rapor_Ac(Liste_Satirlari(), "r_tahliste.frx")
    End Sub

    ''' <summary>Cari başına özet: belge tutarı, ödenen ve kalan toplamları.</summary>
    Private Function Cari_Ozet(ByVal DT As DataTable) As DataTable
        Dim O As New DataTable
        For Each K As String In {"cari_kod", "cari_adi"} : O.Columns.Add(K, GetType(String)) : Next
        For Each K As String In {"a_tuttop", "a_odenetop", "a_kalantop", "adat", "ortgun", "vadefarki"} : O.Columns.Add(K, GetType(Double)) : Next
        Dim Son As DataRow = Nothing
        For Each R As DataRow In DT.Rows
            If Son Is Nothing OrElse CStr(Son("cari_kod")) <> R("cari_kod") & "" Then
                Son = O.NewRow : Son("cari_kod") = R("cari_kod") & "" : Son("cari_adi") = R("cari_adi") & ""
                For Each K As String In {"a_tuttop", "a_odenetop", "a_kalantop", "adat", "ortgun", "vadefarki"} : Son(K) = 0 : Next
                O.Rows.Add(Son)
            End If
            Dim KALAN As Double = Val(R("a_kalantop") & "")
            Son("a_tuttop") += Val(R("a_tuttop") & "") : Son("a_odenetop") += Val(R("a_odenetop") & "") : Son("a_kalantop") += KALAN
            Son("adat") += KALAN * CDbl(R("gecgun"))
            Son("vadefarki") += KALAN * TextBox4.D_Deger / 100 * CDbl(R("gecgun")) / 30
        Next
        For Each R As DataRow In O.Rows
            If CDbl(R("a_kalantop")) <> 0 Then R("ortgun") = Math.Round(CDbl(R("adat")) / CDbl(R("a_kalantop")), 0)
        Next
        Return O
    End Function

    ''' <summary>Gruplu: cari başına toplamlar.</summary>
    Sub grup()
        Rapor_Ac(Cari_Ozet(Liste_Satirlari()), "r_grptahliste.frx")
    End Sub

    ''' <summary>Adat: cari başına kalan × gecikme günü toplamı (adat) ve kalana göre ağırlıklı ortalama gecikme günü.</summary>
    Sub adat()
        Rapor_Ac(Cari_Ozet(Liste_Satirlari()), "r_adattahliste.frx")
    End Sub

    ''' <summary>Vade Farkı: gecikmiş kalanlara aylık TextBox4 % oranıyla gün hesabı vade farkı (kalan × oran / 100 × gün / 30).</summary>
    Sub vade()
        Rapor_Ac(Cari_Ozet(Liste_Satirlari()), "r_vadetahliste.frx")
    End Sub

End Class
