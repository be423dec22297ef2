' Records installment payments and reschedules from a form whose grid XGrid1 lists installments
' keyed by a_tur, a_id and a_sira. kaydet walks the marked rows. A positive amount becomes a
' numbered payment in takdetode, adds to the running total in takdet, and can produce a cash or
' bank voucher that is linked back to the payment. Other rows get their due date, debt and balance
' rewritten in takdet. TAKSIT_ODEDET_oku loads the payment history of the current XGrid1 row into
' tablo1 for DG1, and Pesinat_Tutari sums the cash and bank records tied to each row of XGrid2.
' Table names start with KUL.tper, and "tbl_001_" is swapped for KUL.tfrm where that replace is
' applied.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class TAKSIT_ODE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Table that DG1 shows. TAKSIT_ODEDET_oku clears and refills it, so it must already exist with
    ''' the columns a_bos, a_tur, a_id, a_sira, a_osira, a_ttarih, a_otarih, a_tutar, a_odenen and
    ''' a_otur before that call.
    ''' </summary>
    Public tablo1 As DataTable
    ''' <summary>
    ''' Number of payment rows loaded by the last TAKSIT_ODEDET_oku call. It is reset to 0 on each
    ''' call.
    ''' </summary>
    Public eb_sira As Int64

    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' Its Tag holds the numeric account id that each voucher gets as both account and reference
    ''' id, and its Text starts the voucher description.
    ''' </summary>
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its Tag holds the id of the chosen cash box or bank. A value of 0 means none, and kaydet
    ''' refuses to save when ComboBox1 then names cash or bank.
    ''' </summary>
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents DG1 As System.Windows.Forms.DataGrid
    Friend WithEvents XGrid1 As eyaz.XGrid
    ''' <summary>
    ''' The text of this date box becomes both the date and the due date of every voucher kaydet
    ''' creates.
    ''' </summary>
    Friend WithEvents TbTarih3 As eyaz.TbTarih

    ''' <summary>
    ''' Returns the trimmed a_kod of the record with the given type and id. Type 33 is looked up in
    ''' sipmas and any other type in stkhmas. If no row matches, the result is an empty string. For
    ''' example, ID_TO_KOD(33, 7) reads the sipmas row with a_tur = 33 and a_id = 7.
    ''' </summary>
    Public Function ID_TO_KOD(ByVal TUR As Int64, ByVal ID As Int64) As String
        Dim kmt As String
        Dim tbl6 As DataTable
        tbl6 = New DataTable
        If TUR = 33 Then
            kmt = "SELECT     a_tur, a_id, a_kod"
            kmt = kmt & " FROM " & eyazdll4.KUL.tper & "sipmas"
            kmt = kmt & " WHERE (a_tur = " & TUR & ") AND (a_id = " & ID & ")"
            tbl6 = SQL_TABLO(kmt, "T", False, False, False)
            ' Only the first matching row is read.
            If tbl6.Rows.Count <> 0 Then
                Return Trim(NULA(tbl6, 0, "a_kod"))
            Else : Return ""
            End If
        Else
            kmt = "SELECT     a_tur, a_id, a_kod"
            kmt = kmt & " FROM " & eyazdll4.KUL.tper & "stkhmas"
            kmt = kmt & " WHERE (a_tur = " & TUR & ") AND (a_id = " & ID & ")"
            tbl6 = SQL_TABLO(kmt, "T", False, False, False)
            If tbl6.Rows.Count <> 0 Then
                Return Trim(NULA(tbl6, 0, "a_kod"))
            Else : Return ""
            End If
        End If
    End Function

    ''' <summary>
    ''' Swaps the two parts around the last comma and joins them with a space. The loop overwrites
    ''' VRG at every comma, so the last one wins: "B,A" gives "A B", and "a,b,c" gives "c a,b". Text
    ''' without a comma comes back unchanged.
    ''' </summary>
    Public Function AD_SOY(ByVal G As String) As String
        Dim TMP, TMP1, TMP2 As String
        Dim VRG As Integer
        Dim VRGVAR As Boolean
        VRGVAR = False
        For I = 1 To Len(G)
            If Mid(G, I, 1) = "," Then
                VRG = I
                VRGVAR = True
            End If
        Next
        Try
            If VRGVAR Then
                TMP1 = Mid(G, 1, VRG - 1)
                ' Mid with a length of Len(G) just reads to the end of the string, even when that
                ' runs past it.
                TMP2 = Mid(G, VRG + 1, Len(G))
                TMP = TMP2 & " " & TMP1
            Else
                TMP = G
            End If
        Catch ex As Exception
            ' If anything throws, the original text is returned.
            TMP = G
        End Try

        Return TMP

    End Function

    ''' <summary>
    ''' Saves every XGrid1 row marked with isaret = 1 and returns False when a cash box or bank is
    ''' missing, or when reporting is on and nothing was written. kon only controls the closing
    ''' message and the reload. A caller passing False whose rows are all payments gets no message,
    ''' no reload and a result of True.
    ''' </summary>
    Public Function kaydet(ByVal kon As Boolean) As Boolean
        Dim x As Integer
        Dim kmt As String
        Dim TERS_ISLEM1 As New TERS_ISLEM
        Dim tbl1 As New DataTable
        Dim sayac_1 As Int64
        Dim sayac1 As Integer

        Dim s_tur As Integer
        Dim s_id As Integer
        Dim s_sira As Integer

        sayac_1 = 0 : kaydet = True : sayac1 = 0

        Dim bb_cari_id As Long = 0

        ' A cash or bank payment needs a chosen account. The check runs once, before any row is
        ' touched.
        If Val(TextBox11.Tag) = 0 Then
            If ComboBox1.Text = Sozlukde_Bul("Kasa", L_LISAN) Then
                SORU("Uyarı", "Lütfen bir kasa seçiniz.", "T")
                ' The jump skips the loop and the messages, so the function returns False with
                ' nothing written.
                kaydet = False : TextBox11.Focus() : GoTo issizlik
            End If
            If ComboBox1.Text = Sozlukde_Bul("Banka", L_LISAN) Then
                SORU("Uyarı", "Lütfen bir banka seçiniz.", "T")
                kaydet = False : TextBox11.Focus() : GoTo issizlik
            End If
        End If

        For x = 0 To XGrid1.RowCount - 1

            ' Unmarked rows are skipped entirely.
            If XGrid1.X_NULN(x, "isaret") = 1 Then

                s_tur = XGrid1.X_NULN(x, "a_tur")
                s_id = XGrid1.X_NULN(x, "a_id")
                s_sira = XGrid1.X_NULN(x, "a_sira")

                ' A positive amount to pay takes the payment path. Zero or a negative amount takes
                ' the reschedule path below.
                If XGrid1.X_NULD(x, "a_sodenen") > 0 Then


                    ' The next payment number within one installment is MAX + 1. With no earlier
                    ' payments, MAX is NULL and reads back as empty, so the first payment gets 1.
                    ' With payments 1 and 2 stored, the next one gets 3.
                    kmt = "SELECT MAX(a_osira) + 1 AS sira"
                    kmt = kmt & " FROM " & eyazdll4.KUL.tper & "takdetode "
                    kmt = kmt & " WHERE (a_tur = " & s_tur & ") AND (a_id = " & s_id & ") AND (a_sira = " & s_sira & ")"
                    kmt = kmt.Replace(eyazdll4.KUL.tper, eyazdll4.KUL.tper)
                    ' The placeholder prefix "tbl_001_" is replaced by the firm prefix KUL.tfrm.
                    kmt = kmt.Replace("tbl_001_", eyazdll4.KUL.tfrm)
                    tbl1 = SQL_TABLO(kmt, "T", False, False, False)
                    If tbl1.Rows.Count <> 0 Then
                        If Trim(NULA(tbl1, 0, "sira")) = "" Then
                            sayac1 = 1
                        Else
                            sayac1 = NULN(tbl1, 0, "sira")
                        End If
                    End If

                    kmt = ""
                    kmt = "INSERT INTO " & eyazdll4.KUL.tper & "takdetode"
                    kmt = kmt & " (a_tur, a_id, a_sira, a_osira, a_tutar, a_ttarih, a_otarih, a_odenen, a_odetur, a_ack)"
                    kmt = kmt & " VALUES (" & s_tur & ","
                    kmt = kmt & " " & s_id & ", "
                    kmt = kmt & " " & s_sira & ", "
                    kmt = kmt & " " & sayac1 & ", "
                    ' a_tutar stores the installment's debt, while a_odenen in this row stores
                    ' only the amount of this payment.
                    kmt = kmt & " " & XGrid1.X_NULD(x, "a_borcu") & ","
                    kmt = kmt & " N'" & eyazdll4.TTAR.TR2UK(XGrid1.X_NULA(x, "a_ttarih")) & "',"
                    kmt = kmt & " N'" & eyazdll4.TTAR.TR2UK(XGrid1.X_NULA(x, "a_otarih")) & "',"
                    kmt = kmt & " " & XGrid1.X_NULD(x, "a_sodenen") & ","
                    kmt = kmt & " N'" & Replace(XGrid1.X_NULA(x, "a_odetur"), "'", "''") & "',"
                    kmt = kmt & " N'" & Replace(XGrid1.X_NULA(x, "a_ack"), "'", "''") & "')"
                    kmt = kmt.Replace(eyazdll4.KUL.tper, eyazdll4.KUL.tper)
                    kmt = kmt.Replace("tbl_001_", eyazdll4.KUL.tfrm)

                    ' takdet is updated only after the payment row is inserted, and a voucher is
                    ' made only after both succeed.
                    If SQL_KOS(kmt) Then

                        kmt = ""
                        kmt = " Update " & eyazdll4.KUL.tper & "takdet"
                        kmt = kmt & " SET "
                        kmt = kmt & " a_otarih = N'" & eyazdll4.TTAR.TR2UK(XGrid1.X_NULA(x, "a_otarih")) & "', "
                        ' The new running total is the stored paid amount plus this payment: 300
                        ' already paid plus 200 now gives 500. a_kalan is taken from the grid as
                        ' it stands and is not recomputed here.
                        kmt = kmt & " a_odenen = " & XGrid1.X_NULD(x, "a_odenen") + XGrid1.X_NULD(x, "a_sodenen") & ", "
                        kmt = kmt & " a_odetur = N'" & Replace(XGrid1.X_NULA(x, "a_odetur"), "'", "''") & "', "
                        kmt = kmt & " a_kalan = " & XGrid1.X_NULD(x, "a_kalan") & ", "
                        kmt = kmt & " a_ack =  N'" & Replace(XGrid1.X_NULA(x, "a_ack"), "'", "''") & "',"
                        kmt = kmt & " a_fisno =  " & Val(XGrid1.X_NULA(x, "a_fisno")) & ""
                        kmt = kmt & " WHERE (a_tur = " & s_tur & ") AND (a_id = " & s_id & ") AND (a_sira = " & s_sira & ")"

                        If SQL_KOS(kmt) Then

                            ' Each payment whose insert and update both succeed adds one to the
                            ' change counter.
                            sayac_1 = sayac_1 + 1

                            ' A cash payment creates a voucher of type 29 for the amount paid, in
                            ' the local currency at rate 1.
                            If ComboBox1.Text = Sozlukde_Bul("Kasa", L_LISAN) Then

                                If Val(TextBox11.Tag) <> 0 Then

                                    Dim XKasa_Pro As New XKasa_Dekontlari
                                    XKasa_Pro.V01_Cari_Id = Val(TextBox6.Tag)
                                    XKasa_Pro.V01_Kasa_Id = Val(TextBox11.Tag)
                                    XKasa_Pro.V02_IslemNosu = ""
                                    XKasa_Pro.V03_BelgeNosu = ""
                                    XKasa_Pro.V04_RefId = Val(TextBox6.Tag)
                                    XKasa_Pro.V05_Tarihi = TbTarih3.TextBox1.Text
                                    XKasa_Pro.V05_VadeTarihi = TbTarih3.TextBox1.Text
                                    XKasa_Pro.V06_Aciklama = TextBox6.Text & " Nolu " & Label5.Text _
                                                             & " " & eyazdll4.TTAR.KTAR(XGrid1.X_NULA(x, "a_ttarih")) _
                                                             & " Tar.Taksit Öde."
                                    XKasa_Pro.V07_Tutar = XGrid1.X_NULD(x, "a_sodenen")
                                    XKasa_Pro.V08_IslemYeri = "TAKSIT"
                                    XKasa_Pro.V09_YerTur = 0
                                    XKasa_Pro.V10_YerId = 0
                                    XKasa_Pro.V11_Dovid = 0
                                    XKasa_Pro.V12_Dovkur = 1
                                    XKasa_Pro.V13_Dovtut = XGrid1.X_NULD(x, "a_sodenen")
                                    XKasa_Pro.V14_MasMer = 0
                                    XKasa_Pro.V14_MasYer = 0
                                    XKasa_Pro.V15_SubeId = Val(CB_IS_SUBE.SelectedValue)

                                    ' Dekont_Ekle returns the new voucher id. A result of 0 leaves
                                    ' the payment row without a link.
                                    bb_cari_id = XKasa_Pro.Dekont_Ekle(29)

                                    If bb_cari_id <> 0 Then
                                        kmt = ""
                                        kmt = "Update " & eyazdll4.KUL.tper & "takdetode"
                                        kmt = kmt & " SET a_otur = 29, a_oid = " & bb_cari_id & ""
                                        ' Matching on a_osira = sayac1 picks exactly the payment
                                        ' row inserted above and stores the voucher type and id on
                                        ' it.
                                        kmt = kmt & " WHERE (a_tur = " & s_tur & ") AND (a_id = " & s_id & ") AND (a_sira = " & s_sira & ") AND (a_osira = " & sayac1 & ")"
                                        If SQL_KOS(kmt) Then
                                            ' The counter already rose when the installment row
                                            ' was written, so linking the voucher only adds to
                                            ' it.
                                            sayac_1 = sayac_1 + 1
                                        End If
                                    End If
                                End If
                            End If

                            ' A bank payment follows the same path with voucher type 65, as a
                            ' single withdrawal in one installment.
                            If ComboBox1.Text = Sozlukde_Bul("Banka", L_LISAN) Then

                                If Val(TextBox11.Tag) <> 0 Then


                                    Dim XBanka_Pro As New XBanka_Dekontlari
                                    XBanka_Pro.V01_Cari_Id = Val(TextBox6.Tag)
                                    XBanka_Pro.V01_Banka_Id = Val(TextBox11.Tag)
                                    XBanka_Pro.V02_IslemNosu = ""
                                    XBanka_Pro.V03_BelgeNosu = ""
                                    XBanka_Pro.V04_RefId = Val(TextBox6.Tag)
                                    XBanka_Pro.V05_Tarihi = TbTarih3.TextBox1.Text
                                    XBanka_Pro.V05_VadeTarihi = TbTarih3.TextBox1.Text
                                    XBanka_Pro.V06_Aciklama = TextBox6.Text & " Nolu " & Label5.Text _
                                                              & " " & eyazdll4.TTAR.KTAR(XGrid1.X_NULA(x, "a_ttarih")) _
                                                              & " Tar.Taksit Öde."
                                    XBanka_Pro.V07_Tutar = XGrid1.X_NULD(x, "a_sodenen")
                                    XBanka_Pro.V08_IslemYeri = "TAKSIT"
                                    XBanka_Pro.V09_YerTur = 0
                                    XBanka_Pro.V10_YerId = 0
                                    XBanka_Pro.V11_Dovid = 0
                                    XBanka_Pro.V12_Dovkur = 1
                                    XBanka_Pro.V13_Dovtut = XGrid1.X_NULD(x, "a_sodenen")
                                    XBanka_Pro.V14_MasMer = 0
                                    XBanka_Pro.V14_MasYer = 0
                                    XBanka_Pro.V15_SubeId = Val(CB_IS_SUBE.SelectedValue)
                                    XBanka_Pro.V16_Cekim_Turu = "Tek"
                                    XBanka_Pro.V17_Cekim_Taksit = 1
                                    bb_cari_id = XBanka_Pro.Dekont_Ekle(65)

                                    If bb_cari_id <> 0 Then
                                        kmt = ""
                                        kmt = "Update " & eyazdll4.KUL.tper & "takdetode"
                                        kmt = kmt & " SET a_otur = 65, a_oid = " & bb_cari_id & ""
                                        ' The link matches on a_osira = sayac1 in the same way as
                                        ' the cash path.
                                        kmt = kmt & " WHERE (a_tur = " & s_tur & ") AND (a_id = " & s_id & ") AND (a_sira = " & s_sira & ") AND (a_osira = " & sayac1 & ")"
                                        If SQL_KOS(kmt) Then
                                            sayac_1 = sayac_1 + 1
                                        End If
                                    End If
                                End If
                            End If

                        End If

                    End If


                Else

                    ' ln is the number of days from the stored payment date to the due date: an
                    ' a_otarih of 01.03 and an a_ttarih of 11.03 give 10. CDate parses the grid
                    ' text using the current culture.
                    Dim ln As Integer = DateDiff(DateInterval.Day, CDate(XGrid1.X_NULA(x, "a_otarih")), CDate(XGrid1.X_NULA(x, "a_ttarih")))

                    kmt = ""
                    kmt = " Update " & eyazdll4.KUL.tper & "takdet"
                    kmt = kmt & " SET "
                    kmt = kmt & " a_ttarih = N'" & eyazdll4.TTAR.TR2UK(XGrid1.X_NULA(x, "a_ttarih")) & "', "
                    ' Both dates are set to the new due date, so a later reschedule starts from
                    ' it.
                    kmt = kmt & " a_otarih = N'" & eyazdll4.TTAR.TR2UK(XGrid1.X_NULA(x, "a_ttarih")) & "', "
                    kmt = kmt & " a_gun   =    " & ln & ","
                    kmt = kmt & " a_ack    =  N'" & Replace(XGrid1.X_NULA(x, "a_ack"), "'", "''") & "', "
                    kmt = kmt & " a_borcu  =  " & XGrid1.X_NULD(x, "a_borcu") & ",  "
                    kmt = kmt & " a_kalan  =  " & XGrid1.X_NULD(x, "a_kalan") & "  "
                    kmt = kmt & " WHERE (a_tur = " & s_tur & ") AND (a_id = " & s_id & ") AND (a_sira = " & s_sira & ")"

                    ' A successful reschedule sets kon, so the closing message appears even when
                    ' the caller passed False.
                    If SQL_KOS(kmt) Then sayac_1 = sayac_1 + 1 : kon = True

                End If
            End If
        Next

        If kon Then
            ' A zero counter means no insert or update succeeded, and the save reports failure.
            If sayac_1 = 0 Then
                SORU("Dikkat", "Evrak üzerinde değişiklik olmamış", "T") : kaydet = False
            Else
                If sayac_1 <> 0 Then
                    ' After a successful save the form reloads through TAKSIT_ODE_oku, so the grid
                    ' shows the stored state.
                    SORU("Dikkat", "Değişiklikler kaydedildi.", "T") : kaydet = True : TAKSIT_ODE_oku()
                Else
                End If
            End If
        Else
        End If

' All early exits end here with the result already set to False.
issizlik:

    End Function

    ''' <summary>
    ''' Loads the payment history of XGrid1's current installment into tablo1, ordered by due date.
    ''' A current cell must exist, because its row supplies the keys.
    ''' </summary>
    Public Sub TAKSIT_ODEDET_oku()
        Dim eb_kmt As String = ""
        Dim tbl1 As DataTable
        tbl1 = New DataTable
        Dim i As Integer = 0
        Dim satir As DataRow

        Dim s_tur As Integer = XGrid1.X_NULN(XGrid1.CurrentCell.RowIndex, "a_tur")
        Dim s_id As Integer = XGrid1.X_NULN(XGrid1.CurrentCell.RowIndex, "a_id")
        Dim s_sira As Integer = XGrid1.X_NULN(XGrid1.CurrentCell.RowIndex, "a_sira")

        eb_kmt = "SELECT a_tur, a_id, a_sira, a_osira, a_ttarih, a_otarih, a_odenen, a_tutar, a_otur, a_oid"
        eb_kmt = eb_kmt & " FROM " & eyazdll4.KUL.tper & "takdetode"
        eb_kmt = eb_kmt & " WHERE (a_tur = " & s_tur & ") AND (a_id =" & s_id & ") AND (a_sira = " & s_sira & ")"
        eb_kmt = eb_kmt & " ORDER BY a_ttarih"

        eb_kmt = eb_kmt.Replace(eyazdll4.KUL.tper, eyazdll4.KUL.tper)
        ' The "tbl_001_" placeholder is replaced by the firm prefix, as in kaydet.
        eb_kmt = eb_kmt.Replace("tbl_001_", eyazdll4.KUL.tfrm)
        tbl1 = SQL_TABLO(eb_kmt, "T", False, False, False)

        ' DG1 lets go of tablo1 while it is filled and takes it again below: under Mono a DataGrid that
        ' follows the rows one by one keeps the row count it had and shows none of them.
        DG1.DataSource = Nothing
        tablo1.Clear()
        eb_sira = 0
        ' Each value goes through Val(Trim(...)), so an empty or missing value becomes 0. Dates
        ' are converted by KTAR.
        For i = 0 To tbl1.Rows.Count - 1
            eb_sira = eb_sira + 1
            satir = tablo1.NewRow
            satir("a_bos") = ""
            satir("a_tur") = Val(Trim(NULA(tbl1, i, "a_tur")))
            satir("a_id") = Val(Trim(NULA(tbl1, i, "a_id")))
            satir("a_sira") = Val(Trim(NULA(tbl1, i, "a_sira")))
            satir("a_osira") = Val(Trim(NULA(tbl1, i, "a_osira")))
            satir("a_ttarih") = eyazdll4.TTAR.KTAR(Trim(NULA(tbl1, i, "a_ttarih")))
            satir("a_otarih") = eyazdll4.TTAR.KTAR(Trim(NULA(tbl1, i, "a_otarih")))
            satir("a_tutar") = Val(Trim(NULA(tbl1, i, "a_tutar")))
            satir("a_odenen") = Val(Trim(NULA(tbl1, i, "a_odenen")))
            satir("a_otur") = Val(Trim(NULA(tbl1, i, "a_otur")))
            tablo1.Rows.Add(satir)
        Next

        ' Binding again makes the grid pick up the refilled rows.
        DG1.DataSource = tablo1

    End Sub

    ''' <summary>
    ''' Adds up the amounts in nakitgc that belong to each plan row of XGrid2. The result is 0 when
    ''' the grid is empty or nothing matches.
    ''' </summary>
    Public Function Pesinat_Tutari() As Double
        Dim kmt As String = ""
        Dim tbl1 As DataTable
        tbl1 = New DataTable
        Dim i As Long = 0

        Pesinat_Tutari = 0

        For i = 0 To XGrid2.RowCount - 1

            kmt = "Select a_tur, a_id, a_tarih, a_kasa_id, a_banka_id, a_mebla"
            kmt = kmt & " FROM " & eyazdll4.KUL.tper & "nakitgc"
            ' Each plan is matched by the key "TPK-tur/id": a row with a_tur 5 and a_id 12 looks
            ' for "TPK-5/12". Types 29 and 65 are the same codes kaydet uses for cash and bank
            ' vouchers.
            kmt = kmt & " WHERE (a_yer = N'" & "TPK-" & XGrid2.X_NULN(i, "a_tur") & "/" & XGrid2.X_NULN(i, "a_id") & "') AND (a_tur IN(29,65))"

            tbl1 = SQL_TABLO(kmt, "T", False, False, False)

            ' Every matching record of each plan is added.
            For j As Integer = 0 To tbl1.Rows.Count - 1
                ' NULD reads a_mebla as a number, and each row adds its value to the running sum.
                Pesinat_Tutari = Pesinat_Tutari + NULD(tbl1, j, "a_mebla")
            Next
        Next

    End Function

 End Class
