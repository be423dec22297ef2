' Click handlers of the main MDI form Ana open the program's child forms and dialogs, and a few
' manage a collapsible side panel and program exit. Most menu handlers pass a caption to
' U_YONET.EKLE, create the form, set MdiParent and call Show. A few use ShowDialog to open modal
' windows instead. PB_AC_Click and PB_KAPA_Click resize PictureBox1, swap which of their two
' buttons is visible and store the panel state per user through Kul_Param under the "Kisa_Menu"
' key. MenuItem45_Click reads that button visibility to save the state once more, then sets Tag to
' "E", the value Ana_Closing needs before it lets the form close, and ends the application.
Imports eyaz.eyazdll4

Imports System.ComponentModel

Partial Public Class Ana
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Most handlers below follow the same order: the caption goes to U_YONET.EKLE first, then the
    ''' new form gets Me as MdiParent before Show, so it opens as a child inside this window rather
    ''' than as a separate top-level form.
    ''' </summary>
    Private Sub MenuItem28_Click(sender As Object, e As EventArgs) Handles MenuItem28.Click
        U_YONET.EKLE("Kasa İşlemleri")

        Dim yy As New KASA_ISLEM()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem29_Click_1(sender As Object, e As EventArgs) Handles MenuItem29.Click
        U_YONET.EKLE("Ambar Tanımları")
        Dim yy As New AMBAR()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>
    ''' No caption is registered here. B_YENI_Click is called directly on the new form after Show,
    ''' reusing this menu's sender and args, so it runs after the form's Load has already fired on
    ''' that first Show.
    ''' </summary>
    Private Sub MenuItem30_Click(sender As Object, e As EventArgs) Handles MenuItem30.Click
        Dim yyy As New CSBORDRO
        yyy.MdiParent = Me
        yyy.Show()
        yyy.B_YENI_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Empty handler: clicking MenuItem18 has no effect. The other empty handlers in this class
    ''' behave the same way.
    ''' </summary>
    Private Sub MenuItem18_Click(sender As Object, e As EventArgs) Handles MenuItem18.Click

    End Sub

    Private Sub MenuItem25_Click(sender As Object, e As EventArgs) Handles MenuItem25.Click

    End Sub

    Private Sub MenuItem21_Click(sender As Object, e As EventArgs) Handles MenuItem21.Click

    End Sub

    Private Sub MenuItem19_Click(sender As Object, e As EventArgs) Handles MenuItem19.Click
        U_YONET.EKLE("Stok Giriş İşlemleri")
        Dim yy As New STOK_ISLEM_G()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem20_Click(sender As Object, e As EventArgs) Handles MenuItem20.Click
        U_YONET.EKLE("Stok Çıkış İşlemleri")
        Dim yy As New STOK_ISLEM_C()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>
    ''' Show is wrapped so that an exception raised while showing, including one thrown from the
    ''' form's Load handler, is displayed through SORU in the "T" style instead of leaving this
    ''' handler.
    ''' </summary>
    Private Sub MenuItem17_Click(sender As Object, e As EventArgs) Handles MenuItem17.Click
        U_YONET.EKLE("Satış Faturası")
        Dim yy As New FATURA_SAT()
        yy.MdiParent = Me

        Try
            yy.Show()
        Catch ex As Exception
            eyaz.eyazdll4.SORU("Hata : ", ex.ToString, "T")
        End Try
        ' Runs after the Try whether or not Show threw; focus goes to the inner TextBox1 of the
        ' TbTarih1 control.
        yy.TbTarih1.TextBox1.Focus()
    End Sub

    Private Sub MenuItem329_Click(sender As Object, e As EventArgs) Handles MenuItem329.Click

    End Sub

    Private Sub MenuItem32_Click(sender As Object, e As EventArgs) Handles MenuItem32.Click
        U_YONET.EKLE("Personel Kartları")

        Dim yy As New PERSONEL()
        yy.MdiParent = Me

        yy.Show()

    End Sub

    Private Sub MenuItem33_Click(sender As Object, e As EventArgs) Handles MenuItem33.Click
        U_YONET.EKLE("Döviz Tanımları")
        Dim yy As New DOVIZ()
        yy.MdiParent = Me

        yy.Show()
    End Sub

    Private Sub MenuItem34_Click(sender As Object, e As EventArgs) Handles MenuItem34.Click
        U_YONET.EKLE("Döviz Fiyat Girişi")
        Dim yy As New DOVIZFIY()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>
    ''' TANIM is one form reused for three lookup tables. This handler and the next two differ only
    ''' in the table suffix, the caption, metin and max_tur (0, 1, 2), while max_id stays 12 in all
    ''' three. Every value is set before Show, so it is already in place when the form loads.
    ''' </summary>
    Private Sub MenuItem23_Click(sender As Object, e As EventArgs) Handles MenuItem23.Click
        U_YONET.EKLE("Ek Tanımlar")
        Dim yy As New TANIM()
        yy.MdiParent = Me
        ' The table name is KUL.tfrm with "meslek" appended directly; no separator is added.
        yy.TABLO = KUL.tfrm & "meslek"
        yy.max_id = 12
        yy.max_tur = 0
        yy.Text = "Meslek Tanımları"
        yy.metin = "Meslek"
        yy.Show()
    End Sub

    Private Sub MenuItem24_Click(sender As Object, e As EventArgs) Handles MenuItem24.Click
        U_YONET.EKLE("Ek Tanımlar")
        Dim yy As New TANIM()
        yy.MdiParent = Me
        yy.TABLO = KUL.tfrm & "bolum"
        yy.max_id = 12
        yy.max_tur = 1
        yy.Text = "Bölüm Tanımları"
        yy.metin = "Bölüm"
        yy.Show()
    End Sub

    Private Sub MenuItem26_Click(sender As Object, e As EventArgs) Handles MenuItem26.Click
        U_YONET.EKLE("Ek Tanımlar")
        Dim yy As New TANIM()
        yy.MdiParent = Me
        yy.TABLO = KUL.tfrm & "gorev"
        yy.max_id = 12
        yy.max_tur = 2
        yy.Text = "Görev Tanımları"
        yy.metin = "Görev"
        yy.Show()

    End Sub

    ''' <summary>
    ''' GelenIDD is set before MdiParent and Show, so the form has it from the start. This is the
    ''' only handler in this class that sets it.
    ''' </summary>
    Private Sub MenuItem12_Click(sender As Object, e As EventArgs) Handles MenuItem12.Click
        U_YONET.EKLE("Sipariş Takibi")
        Dim yy As New SIPARIS()
        yy.GelenIDD = 33
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem16_Click(sender As Object, e As EventArgs) Handles MenuItem16.Click
        U_YONET.EKLE("Alış Faturası")
        Dim yy As New FATURA_AL()
        yy.MdiParent = Me
        Try
            yy.Show()
        Catch ex As Exception
            eyaz.eyazdll4.SORU("Hata : ", ex.ToString, "T")
        End Try
        yy.TbTarih1.TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Uses the same wrapped Show as the invoice handlers, but focus afterwards goes to the form's
    ''' own TextBox1.
    ''' </summary>
    Private Sub MenuItem15_Click(sender As Object, e As EventArgs) Handles MenuItem15.Click
        U_YONET.EKLE("Satış İrsaliyeleri")
        Dim yy As New IRSALIYE_SAT()
        yy.MdiParent = Me
        Try
            yy.Show()
        Catch ex As Exception
            eyaz.eyazdll4.SORU("Hata : ", ex.ToString, "T")
        End Try
        yy.TextBox1.Focus()
    End Sub

    Private Sub MenuItem14_Click(sender As Object, e As EventArgs) Handles MenuItem14.Click
        U_YONET.EKLE("Alış İrsaliyeleri")
        Dim yy As New IRSALIYE_AL()
        yy.MdiParent = Me
        Try
            yy.Show()
        Catch ex As Exception
            eyaz.eyazdll4.SORU("Hata : ", ex.ToString, "T")
        End Try
        yy.TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to MenuItem32.Click, so a MenuItem32 click raises
    ''' both this and MenuItem32_Click. With an empty body it adds nothing to that click.
    ''' </summary>
    Private Sub MenuItem31_Click(sender As Object, e As EventArgs) Handles MenuItem32.Click

    End Sub

    ''' <summary>
    ''' Opened without a U_YONET.EKLE call, like the report forms and several utility forms below.
    ''' </summary>
    Private Sub MenuItem13_Click(sender As Object, e As EventArgs) Handles MenuItem13.Click
        Dim yy As New BELGE_KILIT()
        yy.MdiParent = Me

        yy.Show()
    End Sub

    Private Sub MenuItem43_Click(sender As Object, e As EventArgs) Handles MenuItem43.Click
        U_YONET.EKLE("Taksit Ödemeleri")

        Dim yy As New TAKSIT_ODE()
        yy.MdiParent = Me

        yy.Show()
    End Sub

    ''' <summary>
    ''' ShowDialog without MdiParent: r_prm runs as a modal top-level window, and this handler waits
    ''' until it closes.
    ''' </summary>
    Private Sub MenuItem39_Click(sender As Object, e As EventArgs) Handles MenuItem39.Click
        Dim yy As New r_prm
        yy.ShowDialog()
    End Sub
    ''' <summary>
    ''' Restores the expanded side panel. Kul_Param.Bul looks up the current user's "Kisa_Menu"
    ''' record. Only when that record is found and a_5ldeger is 1 is the saved width a_6ideger
    ''' reused, with CheckBox1 set from a_4sdeger, which must be exactly the string "True". Every
    ''' other case falls back to width 220. The height is always 800, and each branch hides PB_AC
    ''' and shows PB_KAPA.
    ''' </summary>
    Private Sub PB_AC_Click(sender As Object, e As EventArgs) Handles PB_AC.Click
        Dim prm As New Kul_Param
        ' Val turns KUL.KOD into a number; a code with no leading digits gives 0.
        If prm.Bul(Val(KUL.KOD), "Kisa_Menu") = True Then
            If prm.Veri.a_5ldeger = 1 Then
                PictureBox1.Size = New Size(prm.Veri.a_6ideger, 800)

                If prm.Veri.a_4sdeger = "True" Then
                    CheckBox1.Checked = True
                Else
                    CheckBox1.Checked = False
                End If

                PB_AC.Visible = False
                PB_KAPA.Visible = True
            Else
                ' Reached when the record exists but its open flag is not 1. For example, after
                ' PB_KAPA_Click stored flag 0 with width 20, the stored 20 is ignored and the
                ' panel opens at 220.
                PictureBox1.Size = New Size(220, 800)

                PB_AC.Visible = False
                PB_KAPA.Visible = True
            End If
        Else
            PictureBox1.Size = New Size(220, 800)

            PB_AC.Visible = False
            PB_KAPA.Visible = True
        End If

        ' The state is written in every case, including when Bul found nothing, with open flag 1
        ' and the width just applied. After a collapse followed by an expand, the record holds
        ' flag 1 and width 220, so the next call takes the saved-width branch.
        If CheckBox1.Checked = True Then
            prm.Ekle_Guncelle(Val(KUL.KOD), "Kisa_Menu", "Ana", "True", 1, PictureBox1.Size.Width, "")
        Else
            prm.Ekle_Guncelle(Val(KUL.KOD), "Kisa_Menu", "Ana", "False", 1, PictureBox1.Size.Width, "")
        End If
    End Sub

    ''' <summary>
    ''' Collapses the panel to a 20-pixel strip and stores flag 0 with width 20. PB_AC_Click reuses
    ''' a stored width only under flag 1, so this 20 is never restored as an open width.
    ''' </summary>
    Private Sub PB_KAPA_Click(sender As Object, e As EventArgs) Handles PB_KAPA.Click
        PictureBox1.Size = New Size(20, 800)
        PB_AC.Visible = True
        PB_KAPA.Visible = False
        Dim prm As New Kul_Param
        If CheckBox1.Checked = True Then
            prm.Ekle_Guncelle(Val(KUL.KOD), "Kisa_Menu", "Ana", "True", 0, PictureBox1.Size.Width, "")
        Else
            prm.Ekle_Guncelle(Val(KUL.KOD), "Kisa_Menu", "Ana", "False", 0, PictureBox1.Size.Width, "")
        End If
    End Sub


    Private Sub MenuItem50_Click(sender As Object, e As EventArgs) Handles MenuItem50.Click
        U_YONET.EKLE("Depo Transfer İşlemleri")
        Dim yy As New DEPO_TRANS()
        yy.MdiParent = Me

        yy.Show()
    End Sub

    Private Sub MenuItem38_Click(sender As Object, e As EventArgs) Handles MenuItem38.Click
        Dim yy As New A_BAKIM_H()
        yy.ShowDialog()
    End Sub

    Private Sub MenuItem69_Click(sender As Object, e As EventArgs) Handles MenuItem69.Click

    End Sub

    Private Sub MenuItem71_Click(sender As Object, e As EventArgs) Handles MenuItem71.Click
        Dim yy As New rapor_kasa()
        yy.MdiParent = Me

        yy.Show()
    End Sub

    Private Sub MenuItem51_Click(sender As Object, e As EventArgs) Handles MenuItem51.Click

        Dim yy As New FIS_DIZ()
        yy.MdiParent = Me

        yy.Show()
    End Sub

    ''' <summary>
    ''' Exit path. Panel state is inferred from the buttons: a visible PB_AC means the panel is
    ''' collapsed and flag 0 is saved; a visible PB_KAPA means it is open and flag 1 is saved. If
    ''' neither button is visible, nothing is stored. Saving happens before the confirmation, so the
    ''' state persists even if the user then declines to exit.
    ''' </summary>
    Private Sub MenuItem45_Click(sender As Object, e As EventArgs) Handles MenuItem45.Click
        Dim prm As New Kul_Param
        If PB_AC.Visible = True Then
            If CheckBox1.Checked = True Then
                prm.Ekle_Guncelle(Val(KUL.KOD), "Kisa_Menu", "Ana", "True", 0, PictureBox1.Size.Width, "")
            Else
                prm.Ekle_Guncelle(Val(KUL.KOD), "Kisa_Menu", "Ana", "False", 0, PictureBox1.Size.Width, "")
            End If
        ElseIf PB_KAPA.Visible = True Then
            If CheckBox1.Checked = True Then
                prm.Ekle_Guncelle(Val(KUL.KOD), "Kisa_Menu", "Ana", "True", 1, PictureBox1.Size.Width, "")
            Else
                prm.Ekle_Guncelle(Val(KUL.KOD), "Kisa_Menu", "Ana", "False", 1, PictureBox1.Size.Width, "")
            End If
        End If


        ' A nonzero I_SAYI result triggers a SORU question in the "HE" style. A result equal to
        ' XL_Hayir returns from this handler, and the program keeps running.
        If U_YONET.I_SAYI() <> 0 Then
            If SORU("Uyarı", "Açık uygulama penceleri var yinede programdan çıkılsın mı?.", "HE") = XL_Hayir Then
                Exit Sub
            End If
        End If


        ' Tag must be "E" before this form can close, because Ana_Closing cancels every close
        ' request otherwise. Giris_Cikis is then called with "C" while the form is still alive.
        Me.Tag = "E"
        Giris_Cikis("C")
        Try
            ' IsAlive and Abort sit inside an empty Catch. Any exception there, including one from
            ' a SQL_TH that is Nothing or from a runtime that rejects Thread.Abort, is ignored and
            ' shutdown goes on.
            If SQL_TH.IsAlive = True Then SQL_TH.Abort()
        Catch ex As Exception

        End Try
        ' After Dispose, the End statement stops the whole application at once. No code after this
        ' handler runs, including the rest of LinkLabel30_LinkClicked.
        Me.Dispose()
        End
    End Sub

    Private Sub MenuItem70_Click(sender As Object, e As EventArgs) Handles MenuItem70.Click
        Dim yy As New rapor_cek()
        yy.MdiParent = Me

        yy.Show()
    End Sub

    Private Sub MenuItem37_Click(sender As Object, e As EventArgs) Handles MenuItem37.Click
        Dim yy As New A_YEDEK()
        yy.ShowDialog()
    End Sub

    Private Sub MenuItem52_Click(sender As Object, e As EventArgs) Handles MenuItem52.Click
        Dim yy As New rapor_taksit()
        yy.MdiParent = Me

        yy.Show()
    End Sub

    Private Sub MenuItem73_Click(sender As Object, e As EventArgs) Handles MenuItem73.Click
        Dim yy As New barkod1()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem81_Click(sender As Object, e As EventArgs) Handles MenuItem81.Click
        U_YONET.EKLE("Muhasebe İşlemleri")
        Dim yy As New MUHFIS()
        yy.MdiParent = Me

        yy.Show()
    End Sub

    Private Sub MenuItem82_Click(sender As Object, e As EventArgs) Handles MenuItem82.Click
        U_YONET.EKLE("Yevmiye Madde Numaralama")
        Dim yy As New MUH_FSIRA()
        yy.MdiParent = Me

        yy.Show()
    End Sub

    Private Sub MenuItem86_Click(sender As Object, e As EventArgs) Handles MenuItem86.Click
        Dim yy As New rapor_kdv()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem85_Click(sender As Object, e As EventArgs) Handles MenuItem85.Click
        Dim yy As New rapor_fatura()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>
    ''' Parametre(-1, "115") chooses between two forms. Val yields a Double, which is compared with
    ''' "1" numerically under late binding, so only a value of 1 opens HPLAN_Y, and that form is
    ''' shown without a U_YONET.EKLE call. Any other value opens HPLAN with its caption registered.
    ''' </summary>
    Private Sub MenuItem87_Click(sender As Object, e As EventArgs) Handles MenuItem87.Click
        If Val(Parametre(-1, "115")) = "1" Then
            Dim yy As New HPLAN_Y()
            yy.MdiParent = Me

            yy.Show()
        Else
            U_YONET.EKLE("Hesap Planı Kartları")
            Dim yy As New HPLAN()
            yy.MdiParent = Me
            yy.Show()
        End If
    End Sub

    Private Sub MenuItem88_Click(sender As Object, e As EventArgs) Handles MenuItem88.Click
        U_YONET.EKLE("Kdv Kartları")
        Dim yy As New MUH_KDV()
        yy.MdiParent = Me

        yy.Show()
    End Sub

    Private Sub MenuItem95_Click(sender As Object, e As EventArgs) Handles MenuItem95.Click
        Dim yy As New rapor_muhasebe()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem96_Click(sender As Object, e As EventArgs) Handles MenuItem96.Click
        Dim yy As New rapor_KDVB()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem98_Click(sender As Object, e As EventArgs) Handles MenuItem98.Click

    End Sub

    Private Sub MenuItem100_Click(sender As Object, e As EventArgs) Handles MenuItem100.Click
        U_YONET.EKLE("Puantaj Öndeğer Kartları")
        Dim yy As New PSABLON()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem103_Click(sender As Object, e As EventArgs) Handles MenuItem103.Click
        U_YONET.EKLE("Personel Ödemeleri")
        Dim yy As New PERSONEL_ISLEM()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>
    ''' Registers the same caption as MenuItem103_Click before opening PUANTAJ.
    ''' </summary>
    Private Sub MenuItem104_Click(sender As Object, e As EventArgs) Handles MenuItem104.Click
        U_YONET.EKLE("Personel Ödemeleri")
        Dim yy As New PUANTAJ()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem105_Click(sender As Object, e As EventArgs) Handles MenuItem105.Click
        Dim yy As New rapor_fat()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>
    ''' Wired to MenuItem132.Click, not to the item its name suggests.
    ''' </summary>
    Private Sub MenuItem106_Click(sender As Object, e As EventArgs) Handles MenuItem132.Click
        U_YONET.EKLE("Defter Sınıf Tanımları")
        Dim yy As New IDSINIF()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem107_Click(sender As Object, e As EventArgs) Handles MenuItem107.Click
        U_YONET.EKLE("Defter Departman Tanımları")
        Dim yy As New ID_DEPAR()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem110_Click(sender As Object, e As EventArgs) Handles MenuItem110.Click
        U_YONET.EKLE("Defter Gelir/Gider Kaydı")
        Dim yy As New IDEF_ISLEM()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>
    ''' The parent is F_ANA rather than Me.
    ''' </summary>
    Private Sub MenuItem114_Click(sender As Object, e As EventArgs) Handles MenuItem114.Click
        Dim yy As New rapor_karzar2()
        yy.MdiParent = F_ANA

        yy.Show()
    End Sub

    ''' <summary>
    ''' U_YONET, which receives the captions passed to EKLE above, is itself shown here as a modal
    ''' dialog.
    ''' </summary>
    Private Sub MenuItem117_Click(sender As Object, e As EventArgs) Handles MenuItem117.Click
        U_YONET.ShowDialog()
    End Sub


    ''' <summary>
    ''' Opens the barcode sales invoice only when the current user has a depot and a cash account
    ''' assigned. The tbl_user row for the user code is read, and each required id is checked for
    ''' zero before the form is created. A missing assignment stops here with a SORU warning, and no
    ''' form opens.
    ''' </summary>
    Private Sub MenuItem118_Click(sender As Object, e As EventArgs) Handles MenuItem118.Click

        Dim Komut As String
        Dim TAB As New DataTable
        Komut = ""


        Komut = "SELECT a_id, a_depoid, a_kasaid, a_bankaid"
        Komut += " FROM tbl_user "
        ' CLng(Val(KUL.KOD)) turns the id into a whole number before it is concatenated, so the
        ' WHERE clause always holds a numeric literal.
        Komut = Komut & " WHERE(a_id = " & CLng(Val(KUL.KOD)) & ")"

        TAB = SQL_TABLO(Komut, "T", False, False, False)

        Dim DepoNo As Long
        Dim KASANO As Long
        Dim BANKANO As Long

        ' All three ids come from row 0 of the result through NULN. The depot check runs first, so
        ' a user missing both the depot and the cash id sees only the depot warning.
        If NULN(TAB, 0, "a_depoid") = 0 Then
            SORU("Dikkat!!!", "Kulanıcının Depo Tanımı Yapılmamıştır Lütfen Önce Depo Tanıtınız!!!", "T")
            Exit Sub
        Else
            DepoNo = NULN(TAB, 0, "a_depoid")
        End If
        If NULN(TAB, 0, "a_kasaid") = 0 Then
            SORU("Dikkat!!!", "Kulanıcının Kasa Tanımı Yapılmamıştır Lütfen Önce Depo Tanıtınız!!!", "T")
            Exit Sub
        Else
            KASANO = NULN(TAB, 0, "a_kasaid")
        End If
        ' The bank id is not checked; a zero is passed on unchanged.
        BANKANO = NULN(TAB, 0, "a_bankaid")

        Dim yy1 As New FATURA_SAT_BAR()
        yy1.MdiParent = Me

        ' KASA, BANKA and DEPO are set before Show, so the form has them when it loads. Focus then
        ' goes to TextBox19 after the wrapped Show.
        yy1.KASA = KASANO
        yy1.BANKA = BANKANO
        yy1.DEPO = DepoNo
        Try
            yy1.Show()
        Catch ex As Exception
            SORU("Hata : ", ex.ToString, "T")
        End Try
        yy1.TextBox19.Focus()

    End Sub

    Private Sub MenuItem119_Click(sender As Object, e As EventArgs) Handles MenuItem119.Click
        U_YONET.EKLE("Tek Ürün Satış İrsaliyesi")
        Dim yy As New IRSALIYE_TEK()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>
    ''' A_YETKI is modal, so the rebuild below runs only after it closes. F_ANA.YETxxx is replaced
    ''' by a new menu_yetki built from the trimmed paket_mod. X_yetki_sifirla then runs before
    ''' X_yetki_getir is called with the current user's KUL.KOD.
    ''' </summary>
    Private Sub MenuItem49_Click(sender As Object, e As EventArgs) Handles MenuItem49.Click
        Dim yy_yet As New A_YETKI
        yy_yet.ShowDialog()
        F_ANA.YETxxx = New menu_yetki(Val(Trim(paket_mod)))
        F_ANA.X_yetki_sifirla()
        F_ANA.X_yetki_getir(KUL.KOD)
    End Sub

    ''' <summary>
    ''' Empty handler; all closing logic is in Ana_Closing.
    ''' </summary>
    Private Sub Ana_Closed(sender As Object, e As EventArgs) Handles Me.Closed
    End Sub

    ''' <summary>
    ''' Cancels every close of the main form while Tag is anything other than "E", including when
    ''' Tag was never set. In this class only MenuItem45_Click sets it, so closing the window any
    ''' other way is cancelled.
    ''' </summary>
    Private Sub Ana_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If Me.Tag <> "E" Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Runs the exit path first. If the exit goes ahead, End inside MenuItem45_Click stops the
    ''' program and the rest never runs. If the exit was declined and CheckBox1 is checked, the
    ''' panel is collapsed through PB_KAPA_Click, which also saves flag 0 with width 20.
    ''' </summary>
    Private Sub LinkLabel30_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel30.LinkClicked
        MenuItem45_Click(sender, e)
        If CheckBox1.Checked = True Then
            PB_KAPA_Click(sender, New EventArgs())
        End If
    End Sub

    Private Sub MenuItem120_Click(sender As Object, e As EventArgs) Handles MenuItem120.Click
        Dim yy As New ID_SIRAVER()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem122_Click(sender As Object, e As EventArgs) Handles MenuItem122.Click
        Dim yy As New rapor_idefter()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem47_Click(sender As Object, e As EventArgs) Handles MenuItem47.Click
        Dim yy As New A_PRM()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem124_Click(sender As Object, e As EventArgs) Handles MenuItem124.Click
        Dim yy As New FIYAT_DUZELT()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem125_Click(sender As Object, e As EventArgs) Handles MenuItem125.Click
        Dim yy As New PLU_AT()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem126_Click(sender As Object, e As EventArgs) Handles MenuItem126.Click
        Dim yy As New S_BARKOD()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem127_Click(sender As Object, e As EventArgs) Handles MenuItem127.Click
        Dim yy As New rapor_satis
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem128_Click(sender As Object, e As EventArgs) Handles MenuItem128.Click
        U_YONET.EKLE("Ödeme Türü Tanımları")
        Dim yy As New ODETUR
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem130_Click(sender As Object, e As EventArgs) Handles MenuItem130.Click
        U_YONET.EKLE("Stok Türleri Tanıtma")
        Dim yy As New STOKTUR
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem129_Click_1(sender As Object, e As EventArgs) Handles MenuItem129.Click
        U_YONET.EKLE("Serbest Meslek Makbuzu")
        Dim yy As New SMMB
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem131_Click(sender As Object, e As EventArgs) Handles MenuItem131.Click
        Dim yy As New PLU_AL()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem135_Click(sender As Object, e As EventArgs) Handles MenuItem135.Click
        U_YONET.EKLE("Toplu Serbest Meslek Makbuzu")
        Dim yy As New SMM_TOP()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem136_Click(sender As Object, e As EventArgs) Handles MenuItem136.Click
        U_YONET.EKLE("Müşteri Devam Kontrol Sistemi")
        Dim yy As New GC_KONTROL
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem139_Click_1(sender As Object, e As EventArgs) Handles MenuItem139.Click
        U_YONET.EKLE("Üretim Ağacı Tanımları")
        Dim yy As New U_AGAC
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem77_Click(sender As Object, e As EventArgs) Handles MenuItem77.Click
        Dim yy As New rapor_muhdef
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem76_Click(sender As Object, e As EventArgs) Handles MenuItem76.Click
        U_YONET.EKLE("Satıcı (Yayınlayan, pazarlayan v.b.)")
        Dim yy As New YAYIN_EVI
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem78_Click(sender As Object, e As EventArgs) Handles MenuItem78.Click
        U_YONET.EKLE("Eser Sahipleri (Yazarı, mucidi, patent)")
        Dim yy As New YAZAR
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem141_Click(sender As Object, e As EventArgs) Handles MenuItem141.Click
        Dim yy As New muhasebeci
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem142_Click(sender As Object, e As EventArgs) Handles MenuItem142.Click
        Dim yy As New STOK_FIYAT
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem143_Click(sender As Object, e As EventArgs) Handles MenuItem143.Click
        Dim yy As New OTV
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem144_Click(sender As Object, e As EventArgs) Handles MenuItem144.Click

    End Sub

    Private Sub MenuItem113_Click(sender As Object, e As EventArgs) Handles MenuItem113.Click
        Dim yy As New rapor_bilanco2
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem145_Click(sender As Object, e As EventArgs) Handles MenuItem145.Click
        Dim yy As New rapor_stok
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem146_Click(sender As Object, e As EventArgs) Handles MenuItem146.Click
        Dim yy As New stok_duyuru
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem147_Click(sender As Object, e As EventArgs) Handles MenuItem147.Click
        Dim yy As New rapor_sip
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem148_Click(sender As Object, e As EventArgs) Handles MenuItem148.Click
        Dim yy As New FATURA_TOP
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem149_Click(sender As Object, e As EventArgs) Handles MenuItem149.Click
        U_YONET.EKLE("Tek Ürün Satış Faturası")
        Dim yy As New FATURA_TEK
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem150_Click(sender As Object, e As EventArgs) Handles MenuItem150.Click
        U_YONET.EKLE("Fatura Grup Tanıtma")
        Dim yy As New FATURATUR
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem44_Click_1(sender As Object, e As EventArgs) Handles MenuItem44.Click
        Dim YEY As New STOK_FETIKET
        YEY.MdiParent = Me
        YEY.Show()
    End Sub

    Private Sub MenuItem151_Click(sender As Object, e As EventArgs) Handles MenuItem151.Click
        U_YONET.EKLE("Stok Hareket Durum Tanımları")
        Dim yy As New HAREKETTUR
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem152_Click(sender As Object, e As EventArgs) Handles MenuItem152.Click
        U_YONET.EKLE("Muhasebe Entegrasyon Tanımları")
        Dim yy As New MUH_ENT
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>
    ''' These handler names are offset from the items they handle: this one answers MenuItem310 and
    ''' the next answers MenuItem311.
    ''' </summary>
    Private Sub MenuItem155_Click(sender As Object, e As EventArgs) Handles MenuItem310.Click
        U_YONET.EKLE("Mesaj Tip Tanımları")
        Dim yy As New MESAJTIP
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem156_Click(sender As Object, e As EventArgs) Handles MenuItem311.Click
        U_YONET.EKLE("Mesaj Şablon Tanımları")
        Dim yy As New MESAJSABLON
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem157_Click(sender As Object, e As EventArgs) Handles MenuItem157.Click
        U_YONET.EKLE("Özel Gün Tanımları")
        Dim yy As New OZELGUN
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem158_Click(sender As Object, e As EventArgs) Handles MenuItem158.Click
        Dim yy As New rapor_hareket
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem160_Click(sender As Object, e As EventArgs) Handles MenuItem160.Click
        U_YONET.EKLE("Muhasebe Entegrasyonu")
        Dim yy As New MUH_ENTEGRE
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem161_Click(sender As Object, e As EventArgs) Handles MenuItem161.Click
        U_YONET.EKLE("Sipariş Oluştur")
        Dim yy As New SIPARIS_AV
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem162_Click(sender As Object, e As EventArgs) Handles MenuItem162.Click
        U_YONET.EKLE("Min Stok Sipariş Oluştur")
        Dim yy As New SIPARIS_MS
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem172_Click(sender As Object, e As EventArgs) Handles MenuItem172.Click
        Dim yy As New takvimx
        yy.ShowDialog()
    End Sub

    ''' <summary>
    ''' Both SQL_DB forms at the end are parented to F_ANA instead of Me and are opened without a
    ''' U_YONET.EKLE call.
    ''' </summary>
    Private Sub MenuItem177_Click(sender As Object, e As EventArgs) Handles MenuItem177.Click
        Dim yy As New SQL_DB
        yy.MdiParent = F_ANA

        yy.Show()
    End Sub

    Private Sub MenuItem179_Click(sender As Object, e As EventArgs) Handles MenuItem179.Click
        Dim yy As New SQL_DB_IC
        yy.MdiParent = F_ANA

        yy.Show()
    End Sub


End Class
