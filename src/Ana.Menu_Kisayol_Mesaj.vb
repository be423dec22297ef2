' Main MDI form handlers for menu items, shortcut buttons, link labels and a blinking message
' indicator. Most handlers create a new child form, make this form its MdiParent and show it, some
' first logging a label through U_YONET.EKLE. The two quick-invoice handlers read the user's depot
' and cash ids from tbl_user and stop with a message when either is zero. The external-program
' handlers write the connection string to ccon.ini and then start an executable with the user and
' company values as arguments. Timer1 blinks MESAJVAR until one of three handlers stops it and
' shows the shared genel.F_mpan form.
Imports MySql.Data.Types
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Threading
Imports AxCIDLib
Imports CIDLib
Imports DevExpress.XtraTreeList
Imports eyaz
Partial Public Class Ana
    Inherits System.Windows.Forms.Form

 ''' <summary>
 ''' Opens the same SIPARIS_BIR form as MenuItem178_Click; the two handlers differ only in the TUR
 ''' value and the logged label.
 ''' </summary>
 Private Sub MenuItem53_Click(sender As Object, e As EventArgs) Handles MenuItem53.Click
  ' The label is recorded before the form is created, so it is logged even if showing the form
  ' later fails.
  U_YONET.EKLE("Verilen Sipariş Birleştir")
  Dim Yfison As New SIPARIS_BIR
  Yfison.TUR = 34
  ' A new instance is created on every click, so repeated clicks open several copies of the child
  ' form instead of bringing one back.
  Yfison.MdiParent = Me : Yfison.Show()

 End Sub
 Private Sub MenuItem178_Click(sender As Object, e As EventArgs) Handles MenuItem178.Click
  U_YONET.EKLE("Alınan Sipariş Birleştir")
  Dim Yfison As New SIPARIS_BIR
  Yfison.TUR = 33
  Yfison.MdiParent = Me : Yfison.Show()

 End Sub

 Private Sub MenuItem181_Click(sender As Object, e As EventArgs) Handles MenuItem181.Click
  Dim Yfison As New STOK_BIRLES
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem182_Click(sender As Object, e As EventArgs) Handles MenuItem182.Click
  Dim Yfison As New STOK_SORULAN
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem183_Click(sender As Object, e As EventArgs) Handles MenuItem183.Click
  Dim Yfison As New p_puantaj
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem184_Click(sender As Object, e As EventArgs) Handles MenuItem184.Click
  Dim Yfison As New CSLISTE
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem185_Click(sender As Object, e As EventArgs) Handles MenuItem185.Click
  Dim Yfison As New rapor_cari
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem186_Click(sender As Object, e As EventArgs) Handles MenuItem186.Click
  Dim Yfison As New rapor_tahliste
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem187_Click(sender As Object, e As EventArgs) Handles MenuItem187.Click
  Dim Yfison As New AVUKAT
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem189_Click(sender As Object, e As EventArgs) Handles MenuItem189.Click
  Dim Yfison As New A_FISMAX
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem190_Click(sender As Object, e As EventArgs) Handles MenuItem190.Click
  Dim Yfison As New AVUKAT_ICRA
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem192_Click(sender As Object, e As EventArgs) Handles MenuItem192.Click
  Dim Yfison As New rapor_fatdok
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem193_Click(sender As Object, e As EventArgs) Handles MenuItem193.Click
  Dim Yfison As New Fr_Rapor
  ' The parent here is whatever form genel.F_ANA holds, not Me, so this child lands in this window
  ' only when that field refers to this instance.
  Yfison.MdiParent = genel.F_ANA : Yfison.Show()
 End Sub

 Private Sub MenuItem194_Click(sender As Object, e As EventArgs) Handles MenuItem194.Click
  genel.U_YONET.EKLE("Öndeğer Tanımları")
  Dim Yfison As New ONDEGER
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem195_Click(sender As Object, e As EventArgs) Handles MenuItem195.Click
  Dim Yfison As New STOK_SORGU
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem200_Click(sender As Object, e As EventArgs) Handles MenuItem200.Click
  Dim Yfison As New rapo_mutabakat
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem201_Click(sender As Object, e As EventArgs) Handles MenuItem201.Click
  Dim Yfison As New KARTOTEKS
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem202_Click(sender As Object, e As EventArgs) Handles MenuItem202.Click


  Dim SQL As String
  Dim Wtablo As New DataTable
  ' For a user code of "12", Val gives 12 and the query becomes "SELECT a_id, a_depoid, a_kasaid,
  ' a_bankaid FROM tbl_user  WHERE(a_id = 12)"; a non-numeric code makes Val return 0 and the
  ' query looks up a_id = 0.
  SQL = "" : SQL = "SELECT a_id, a_depoid, a_kasaid, a_bankaid"
  SQL += " FROM tbl_user " : SQL += " WHERE(a_id = " & CLng(Val(eyaz.eyazdll4.KUL.KOD)) & ")" : Wtablo = eyaz.eyazdll4.SQL_TABLO(SQL, "T", False, False, False)
  ' A zero a_depoid aborts before any form is created, so the invoice form never opens without a
  ' depot.
  If eyaz.eyazdll4.NULN(Wtablo, 0, "a_depoid") = 0 Then
   eyaz.eyazdll4.SORU("Dikkat!!!", "Kulanıcının Depo Tanımı Yapılmamıştır Lütfen Önce Depo Tanıtınız!!!", "T")
   Exit Sub
  End If
  Dim B_Depo As Int64 = eyaz.eyazdll4.NULN(Wtablo, 0, "a_depoid")
  ' The cash id is checked only after the depot check has passed; a user with neither set sees
  ' only the depot message.
  If eyaz.eyazdll4.NULN(Wtablo, 0, "a_kasaid") = 0 Then
   eyaz.eyazdll4.SORU("Dikkat!!!", "Kulanıcının Kasa Tanımı Yapılmamıştır Lütfen Önce Depo Tanıtınız!!!", "T")
   Exit Sub
  End If
  Dim B_Kasa As Int64 = eyaz.eyazdll4.NULN(Wtablo, 0, "a_kasaid")

  Dim B_BANKA As Int64


  U_YONET.EKLE("Hızlı Satış İade Faturası")
  Dim Yfison As New FATURA_PARI
  ' KASA, DEPO and BANKA are assigned before Show so they are already set when the form's Load
  ' event runs during Show.
  Yfison.MdiParent = Me : Yfison.KASA = B_Kasa : Yfison.DEPO = B_Depo : Yfison.BANKA = B_BANKA
  ' If Show throws, the exception text is shown and execution continues to the Focus call below.
  Try : Yfison.Show() : Catch ex As Exception : eyaz.eyazdll4.SORU("Hata : ", ex.ToString, "T") : End Try
  ' Focus is called after Show because a control can only take focus once its form is visible.
  Yfison.TextBox7.Focus()


 End Sub

 Private Sub MenuItem203_Click(sender As Object, e As EventArgs) Handles MenuItem203.Click
  Dim Yfison As New STOK_SAYIM
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem204_Click(sender As Object, e As EventArgs) Handles MenuItem204.Click
  Dim Yfison As New A_KAYADET
  ' Shown modally with ShowDialog and without an MdiParent, so this handler blocks until the
  ' dialog closes.
  Yfison.ShowDialog()

 End Sub

 Private Sub MenuItem205_Click(sender As Object, e As EventArgs) Handles MenuItem205.Click
  ' Stops the blink timer and hides the indicator first so it is not left in a visible half of the
  ' blink cycle; the shared F_mpan instance is reused, so its contents persist between openings.
  genel.F_ANA.Timer1.Enabled = False : MESAJVAR.Visible = False
  CType(genel.F_mpan, Form).MdiParent = Me : genel.F_mpan.Visible = True
 End Sub

 Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
  ' Each tick flips visibility, so the indicator blinks at the timer's interval for as long as
  ' Timer1 is enabled.
  MESAJVAR.Visible = Not (MESAJVAR.Visible)
 End Sub

 Private Sub MESAJVAR_Click(sender As Object, e As EventArgs) Handles MESAJVAR.Click
  ' Same sequence as MenuItem205_Click, so clicking the blinking indicator itself stops the
  ' blinking and opens the message form.
  genel.F_ANA.Timer1.Enabled = False : MESAJVAR.Visible = False
  CType(genel.F_mpan, Form).MdiParent = Me : genel.F_mpan.Visible = True
 End Sub

 Private Sub LinkLabel31_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel31.LinkClicked

  genel.F_ANA.Timer1.Enabled = False : MESAJVAR.Visible = False
  CType(genel.F_mpan, Form).MdiParent = Me : genel.F_mpan.Visible = True
  ' When CheckBox1 is checked, the close handler runs after the message form is shown, passing on
  ' the link label as sender.
  If CheckBox1.Checked Then PB_KAPA_Click(sender, New EventArgs)
 End Sub

 Private Sub MenuItem206_Click(sender As Object, e As EventArgs) Handles MenuItem206.Click
  Dim Yfison As New A_KAYLOG
  Yfison.MdiParent = Me : Yfison.Show()

 End Sub

 ''' <summary>
 ''' Same lookup and checks as MenuItem202_Click, but it opens FATURA_ALISB with a different logged
 ''' label.
 ''' </summary>
 Private Sub MenuItem207_Click(sender As Object, e As EventArgs) Handles MenuItem207.Click
  Dim SQL As String
  Dim Wtablo As New DataTable
  SQL = "" : SQL = "SELECT a_id, a_depoid, a_kasaid, a_bankaid"
  SQL += " FROM tbl_user " : SQL += " WHERE(a_id = " & CLng(Val(eyaz.eyazdll4.KUL.KOD)) & ")" : Wtablo = eyaz.eyazdll4.SQL_TABLO(SQL, "T", False, False, False)
  If eyaz.eyazdll4.NULN(Wtablo, 0, "a_depoid") = 0 Then
   eyaz.eyazdll4.SORU("Dikkat!!!", "Kulanıcının Depo Tanımı Yapılmamıştır Lütfen Önce Depo Tanıtınız!!!", "T")
   Exit Sub
  End If
  Dim B_Depo As Int64 = eyaz.eyazdll4.NULN(Wtablo, 0, "a_depoid")
  If eyaz.eyazdll4.NULN(Wtablo, 0, "a_kasaid") = 0 Then
   eyaz.eyazdll4.SORU("Dikkat!!!", "Kulanıcının Kasa Tanımı Yapılmamıştır Lütfen Önce Depo Tanıtınız!!!", "T")
   Exit Sub
  End If
  Dim B_Kasa As Int64 = eyaz.eyazdll4.NULN(Wtablo, 0, "a_kasaid")

  Dim B_BANKA As Int64


  U_YONET.EKLE("Hızlı Alış Faturası")
  Dim Yfison As New FATURA_ALISB
  Yfison.MdiParent = Me : Yfison.KASA = B_Kasa : Yfison.DEPO = B_Depo : Yfison.BANKA = B_BANKA
  Try : Yfison.Show() : Catch ex As Exception : eyaz.eyazdll4.SORU("Hata : ", ex.ToString, "T") : End Try
  Yfison.TextBox7.Focus()

 End Sub

 Private Sub MenuItem208_Click(sender As Object, e As EventArgs) Handles MenuItem208.Click
  Dim Yfison As New A_KISAYOL
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
  ' Button1 through Button15 each pass their own number to kisayol_yurut, so button N runs
  ' shortcut slot N.
  kisayol_yurut(1)
 End Sub

 Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
  kisayol_yurut(2)
 End Sub

 Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
  kisayol_yurut(3)
 End Sub

 Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
  kisayol_yurut(4)
 End Sub

 Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
  kisayol_yurut(5)
 End Sub

 Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
  kisayol_yurut(6)
 End Sub

 Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
  kisayol_yurut(7)
 End Sub

 Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
  kisayol_yurut(8)
 End Sub

 Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
  kisayol_yurut(9)
 End Sub

 Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
  kisayol_yurut(10)
 End Sub

 Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
  kisayol_yurut(11)
 End Sub

 Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
  kisayol_yurut(12)
 End Sub

 Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
  kisayol_yurut(13)
 End Sub

 Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
  kisayol_yurut(14)
 End Sub

 Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
  kisayol_yurut(15)
 End Sub

 Private Sub MenuItem209_Click(sender As Object, e As EventArgs) Handles MenuItem209.Click
  U_YONET.EKLE("Teklif Durum Tanımları")
  Dim Yfison As New TEK_DURUM
  Yfison.MdiParent = Me : Yfison.Show()

 End Sub

 Private Sub MenuItem210_Click(sender As Object, e As EventArgs) Handles MenuItem210.Click
  U_YONET.EKLE("Teklif Özellik Tanımları")
  Dim Yfison As New TEK_OZEL
  Yfison.MdiParent = Me : Yfison.Show()

 End Sub

 Private Sub MenuItem211_Click(sender As Object, e As EventArgs) Handles MenuItem211.Click
  U_YONET.EKLE("Teklif Takibi")
  Dim Yfison As New TEKLIFLER
  Yfison.MdiParent = Me : Yfison.Show()

 End Sub

 Private Sub MenuItem217_Click(sender As Object, e As EventArgs) Handles MenuItem217.Click
  Dim c_sql As String = ""
  ' WriteLine encloses a string in double quotes in the file, so inner double quotes in B_SQL are
  ' turned into single quotes to keep the written value one quoted field.
  c_sql = eyaz.eyazdll4.B_SQL.Replace("""", "'")
  ' ccon.ini is a relative path, so it is written to the current working directory; FileOpen and
  ' WriteLine sit outside the Try, so a file error leaves the handler instead of showing the
  ' message.
  FileOpen(1, "ccon.ini", OpenMode.Output)
  WriteLine(1, c_sql)
  FileClose(1)
  Dim Sonuc As Integer
  Try
   ' The file is written and closed before Shell starts the program. The arguments are joined with
   ' single spaces and are not quoted, so the program receives KOD, FIRMA, tfrm and tper by
   ' position.
   Sonuc = Shell("KASA.exe " & eyaz.eyazdll4.KUL.KOD & " " & eyaz.eyazdll4.KUL.FIRMA & " " & eyaz.eyazdll4.KUL.tfrm & " " & eyaz.eyazdll4.KUL.tper, vbNormalFocus)
  Catch ex As Exception
   eyaz.eyazdll4.SORU("Hata", ex.Message, "T")
  End Try
 End Sub

 Private Sub Panel4_DoubleClick(sender As Object, e As EventArgs) Handles Panel4.DoubleClick
  Try
   ' Any exception from resizing, for example when the window state prevents it, is caught and
   ' ignored.
   Me.Size = New Size(1024, 768)

  Catch ex As Exception

  End Try
 End Sub

 Private Sub MenuItem218_Click(sender As Object, e As EventArgs) Handles MenuItem218.Click
  Dim Yfison As New A_TINFO
  Yfison.MdiParent = Me : Yfison.Show()

 End Sub

 Private Sub MenuItem219_Click(sender As Object, e As EventArgs) Handles MenuItem219.Click
  Dim c_sql As String = ""
  c_sql = eyaz.eyazdll4.B_SQL.Replace("""", "'")
  FileOpen(1, "ccon.ini", OpenMode.Output)
  WriteLine(1, c_sql)
  FileClose(1)
  Dim Sonuc As Integer
  Try
   Sonuc = Shell("TERAZI.exe " & eyaz.eyazdll4.KUL.KOD & " " & eyaz.eyazdll4.KUL.FIRMA & " " & eyaz.eyazdll4.KUL.tfrm & " " & eyaz.eyazdll4.KUL.tper, vbNormalFocus)
  Catch ex As Exception
   eyaz.eyazdll4.SORU("Hata", ex.Message, "T")
  End Try
 End Sub

 Private Sub MenuItem220_Click(sender As Object, e As EventArgs) Handles MenuItem220.Click
  ' Looks up the user's a_sekler value in tbl_user; anything other than XL_Evet shows the warning
  ' and returns before STOK_A is created.
  If VT_BILGI("tbl_user", "a_id", "a_sekler", Val(KUL.KOD)) <> XL_Evet Then SORU("Uyarı", "Stok kartı ekleme yetkiniz yok.", "T") : Return
  Dim Yfison As New STOK_A
  ' Both text boxes are cleared and LKAPAT is set to "1" before the modal ShowDialog, so the form
  ' starts with those values.
  Yfison.TextBox1.Text = ""
  Yfison.TextBox2.Text = ""
  Yfison.LKAPAT.Text = "1"
  Yfison.ShowDialog()
 End Sub

 Private Sub MenuItem221_Click(sender As Object, e As EventArgs) Handles MenuItem221.Click
  Dim c_sql As String = ""
  c_sql = eyaz.eyazdll4.B_SQL.Replace("""", "'")
  FileOpen(1, "ccon.ini", OpenMode.Output)
  WriteLine(1, c_sql)
  FileClose(1)
  Dim Sonuc As Integer


  Try
   ' Unlike KASA.exe, TERAZI.exe and XLSIMPORT.exe, pda.exe receives SQL_TUR as its first
   ' argument, ahead of the user and company values.
   Sonuc = Shell("pda.exe " & eyaz.eyazdll4.SQL_TUR & " " & eyaz.eyazdll4.KUL.KOD & " " & eyaz.eyazdll4.KUL.FIRMA & " " & eyaz.eyazdll4.KUL.tfrm & " " & eyaz.eyazdll4.KUL.tper, vbNormalFocus)
  Catch ex As Exception
   eyaz.eyazdll4.SORU("Hata", ex.Message, "T")
  End Try
 End Sub

 Private Sub MenuItem222_Click(sender As Object, e As EventArgs) Handles MenuItem222.Click
  Dim Yfison As New SUBE
  Yfison.MdiParent = Me : Yfison.Show()

 End Sub

 Private Sub MenuItem223_Click(sender As Object, e As EventArgs) Handles MenuItem223.Click
  Dim Yfison As New A_PAROLA
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub PictureBox3_Click(sender As Object, e As EventArgs)
  ' Opens the A_YETKI dialog only when the user code is exactly the string "1"; for any other code
  ' the click does nothing.
  If eyaz.eyazdll4.KUL.KOD = "1" Then
   Dim yy As New A_YETKI : yy.ShowDialog()
  End If
 End Sub

 Private Sub MenuItem225_Click(sender As Object, e As EventArgs) Handles MenuItem225.Click
  Dim c_sql As String = ""
  c_sql = eyaz.eyazdll4.B_SQL.Replace("""", "'")
  FileOpen(1, "ccon.ini", OpenMode.Output)
  WriteLine(1, c_sql)
  FileClose(1)
  Dim Sonuc As Integer
  Try
   Sonuc = Shell("XLSIMPORT.exe " & eyaz.eyazdll4.KUL.KOD & " " & eyaz.eyazdll4.KUL.FIRMA & " " & eyaz.eyazdll4.KUL.tfrm & " " & eyaz.eyazdll4.KUL.tper, vbNormalFocus)
  Catch ex As Exception
   eyaz.eyazdll4.SORU("Hata", ex.Message, "T")
  End Try
 End Sub

 Private Sub MenuItem226_Click(sender As Object, e As EventArgs) Handles MenuItem226.Click
  Dim Yfison As New rapor_stokcari
  Yfison.MdiParent = Me : Yfison.Show()

 End Sub

 Private Sub MenuItem227_Click(sender As Object, e As EventArgs) Handles MenuItem227.Click
  Dim Yfison As New rapor_caristok
  Yfison.MdiParent = Me : Yfison.Show()

 End Sub

 Private Sub MenuItem228_Click(sender As Object, e As EventArgs) Handles MenuItem228.Click
  Dim Yfison As New rapor_fat_ab
  Yfison.MdiParent = Me : Yfison.Show()

 End Sub

 Private Sub MenuItem230_Click(sender As Object, e As EventArgs) Handles MenuItem230.Click
  Dim c_sql As String = ""
  c_sql = eyaz.eyazdll4.B_SQL.Replace("""", "'")
  FileOpen(1, "ccon.ini", OpenMode.Output)
  WriteLine(1, c_sql)
  FileClose(1)


  Dim Sonuc As Integer
  Try
   Sonuc = Shell("e-SMS.exe " & eyaz.eyazdll4.SQL_TUR & " " & eyaz.eyazdll4.KUL.KOD & " " & eyaz.eyazdll4.KUL.FIRMA & " " & eyaz.eyazdll4.KUL.tfrm & " " & eyaz.eyazdll4.KUL.tper, vbNormalFocus)
  Catch ex As Exception
   eyaz.eyazdll4.SORU("Hata", ex.Message, "T")
  End Try

 End Sub

 Private Sub MenuItem231_Click(sender As Object, e As EventArgs) Handles MenuItem231.Click
  Dim Yfison As New STOK_LOT_SOR
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem224_Click(sender As Object, e As EventArgs) Handles MenuItem224.Click
  Dim Yfison As New MUH_KAPAFIS
  Yfison.MdiParent = Me : Yfison.Show()

 End Sub

 Private Sub MenuItem80_Click(sender As Object, e As EventArgs) Handles MenuItem80.Click

 End Sub

 Private Sub MenuItem232_Click(sender As Object, e As EventArgs) Handles MenuItem232.Click
  Dim c_sql As String = ""
  c_sql = eyaz.eyazdll4.B_SQL.Replace("""", "'")
  FileOpen(1, "ccon.ini", OpenMode.Output)
  WriteLine(1, c_sql)
  FileClose(1)

  Dim Sonuc As Integer

  Try
   ' puan.exe receives SQL_TUR last, after tper, unlike pda.exe and e-SMS.exe, which take it
   ' first.
   Sonuc = Shell("puan.exe " & eyaz.eyazdll4.KUL.KOD & " " & eyaz.eyazdll4.KUL.FIRMA & " " & eyaz.eyazdll4.KUL.tfrm & " " & eyaz.eyazdll4.KUL.tper & " " & eyaz.eyazdll4.SQL_TUR, vbNormalFocus)
  Catch ex As Exception
   eyaz.eyazdll4.SORU("Hata", ex.Message, "T")
  End Try

 End Sub

 Private Sub MenuItem233_Click(sender As Object, e As EventArgs) Handles MenuItem233.Click
  Dim Yfison As New MAS_MER
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem234_Click(sender As Object, e As EventArgs) Handles MenuItem234.Click
  Dim Yfison As New rapor_masraf
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem236_Click(sender As Object, e As EventArgs) Handles MenuItem236.Click
  Dim Yfison As New MARMOD
  Yfison.MdiParent = Me : Yfison.Show()

 End Sub

 Private Sub MenuItem237_Click(sender As Object, e As EventArgs) Handles MenuItem237.Click
  Dim Yfison As New IS_ODESEKIL
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem238_Click(sender As Object, e As EventArgs) Handles MenuItem238.Click
  Dim Yfison As New IS_SEVTES
  Yfison.MdiParent = Me : Yfison.Show()

 End Sub

 Private Sub MenuItem239_Click(sender As Object, e As EventArgs) Handles MenuItem239.Click
  Dim Yfison As New IS_AMBSEK
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem240_Click(sender As Object, e As EventArgs) Handles MenuItem240.Click
  Dim Yfison As New IS_NAKSEK
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem241_Click(sender As Object, e As EventArgs) Handles MenuItem241.Click
  Dim Yfison As New p_hakedis
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem242_Click(sender As Object, e As EventArgs) Handles MenuItem242.Click
  Dim Yfison As New rapor_cariozelgun
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem243_Click(sender As Object, e As EventArgs) Handles MenuItem243.Click
  Dim Yfison As New rapor_ykonsol
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem244_Click(sender As Object, e As EventArgs) Handles MenuItem244.Click
  Dim Yfison As New CSBNKBORDRO
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem245_Click(sender As Object, e As EventArgs) Handles MenuItem245.Click
  Dim Yfison As New rapor_cariislem
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem246_Click(sender As Object, e As EventArgs) Handles MenuItem246.Click
  Dim Yfison As New PDKS_IO
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem247_Click(sender As Object, e As EventArgs) Handles MenuItem247.Click
  Dim c_sql As String = ""
  c_sql = eyaz.eyazdll4.B_SQL.Replace("""", "'")
  FileOpen(1, "ccon.ini", OpenMode.Output)
  WriteLine(1, c_sql)
  FileClose(1)
  Dim Sonuc As Integer



  Try

   ' DIZAYN.exe gets SQL_TUR first, then the user and company values, then three literal "0"
   ' arguments.
   Sonuc = Shell("DIZAYN.exe " & eyaz.eyazdll4.SQL_TUR & " " & eyaz.eyazdll4.KUL.KOD & " " & eyaz.eyazdll4.KUL.FIRMA & " " & eyaz.eyazdll4.KUL.tfrm & " " & eyaz.eyazdll4.KUL.tper & " 0" & " 0" & " 0", vbNormalFocus)
  Catch ex As Exception
   eyaz.eyazdll4.SORU("Hata", ex.Message, "T")
  End Try

 End Sub

 Private Sub MenuItem252_Click(sender As Object, e As EventArgs) Handles MenuItem252.Click
  U_YONET.EKLE("Banka İşlemleri")
  Dim Yfison As New BANKA_ISLEM
  Yfison.MdiParent = Me : Yfison.Show()


 End Sub

 Private Sub MenuItem254_Click(sender As Object, e As EventArgs) Handles MenuItem254.Click
  Dim Yfison As New Kredi
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem255_Click(sender As Object, e As EventArgs) Handles MenuItem255.Click
  Dim Yfison As New Krediode
  Yfison.MdiParent = Me : Yfison.Show()

 End Sub

 Private Sub MenuItem249_Click(sender As Object, e As EventArgs) Handles MenuItem249.Click
  U_YONET.EKLE("Cari Hesap İşlemleri")
  Dim Yfison As New CARI_ISLEM
  Yfison.MdiParent = Me : Yfison.Show()

 End Sub

 Private Sub MenuItem250_Click(sender As Object, e As EventArgs) Handles MenuItem250.Click
  Dim Yfison As New CARI_VIRMAN
  Yfison.MdiParent = Me : Yfison.Show()
 End Sub

 Private Sub MenuItem253_Click(sender As Object, e As EventArgs) Handles MenuItem253.Click
  Dim Yfison As New CRM_Tanim1
  ' Opened modally and not as an MDI child, so the main form is blocked until this dialog closes.
  Yfison.ShowDialog()
 End Sub

 Private Sub MenuItem163_Click(sender As Object, e As EventArgs) Handles MenuItem163.Click
  Dim Yfison As New SIPARIS_MS2
  ' As in MenuItem193_Click, the parent comes from genel.F_ANA rather than Me.
  Yfison.MdiParent = genel.F_ANA : Yfison.Show()
 End Sub

 Private Sub MenuItem199_Click(sender As Object, e As EventArgs)

 End Sub

 Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
  ' The calendar dialog opens only if genel.Menuye_Yetkili_mi approves menu name "MenuItem172" for
  ' this user, so Label5 follows that menu item's permission.
  If genel.Menuye_Yetkili_mi("MenuItem172", CLng(Val(KUL.KOD))) Then
   Dim BB As New takvimx : BB.ShowDialog()
  End If
 End Sub

 Private Sub LinkLabel33_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel33.LinkClicked
  ' The Ozellik form is parented to genel.F_ANA and receives this form before Show.
  Dim FrX As New Ozellik
  FrX.MdiParent = genel.F_ANA
  FrX.F = Me
  FrX.Show()

  ' When CheckBox1 is checked, the close handler runs after the Ozellik form is shown, as in
  ' LinkLabel31_LinkClicked.
  If CheckBox1.Checked Then PB_KAPA_Click(sender, New EventArgs)


 End Sub
End Class
