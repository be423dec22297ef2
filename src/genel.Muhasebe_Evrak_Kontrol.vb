' Builds SQL text by concatenation against period tables (KUL.tper prefix) and company tables
' (KUL.tfrm prefix), reading with eyaz.SQL_TABLO and writing with eyaz.SQL_KOS, and reads values
' from result rows through NULN, NULD and NULA. The routines remove offer links, warn about
' overdue instalments, check and delete accounting vouchers tied to source documents, recompute
' stock document header totals, check permissions and fill a stock information label. The
' accounting routines share one lookup: a source row's mf_tur/mf_id (a_muhtur/a_muhid in csbmas)
' points to a muhmas voucher. MuhasebeEvrakSil removes that voucher's rows and then calls
' EntegreEvrakDuzelt to clear the matching pointers on the source tables.
Imports eyaz

Partial Module genel
    ''' <summary>
    ''' Removes the offer link of one document line and gives back the quantity it had closed on the
    ''' linked offer line. For example, Miktar 5 against an a_kapamik of 12 leaves 7. Only row 0 of
    ''' the link query is used.
    ''' </summary>
    Public Sub Teklif_Baglanti_Sil(FisTur As Long, FisID As Long, FisSira As Long, Miktar As Double)
        Dim Sorgu As String = "" : Dim Trh As DataTable = New DataTable
        Sorgu = "" : Sorgu = "SELECT a_tektur, a_tekid, a_teksira, a_fistur, a_fisid, a_fissira "
        Sorgu = Sorgu & " FROM " & eyaz.KUL.tfrm
        Sorgu = Sorgu & "teklifbag" : Sorgu = Sorgu & " WHERE "
        Sorgu = Sorgu & " a_fistur  = " & FisTur & " and "
        Sorgu = Sorgu & " a_fisid   = " & FisID & " and "
        Sorgu = Sorgu & " a_fissira = " & FisSira
        Sorgu = Sorgu & " "
        ' The link must be read before the DELETE below, because the UPDATE takes the offer type,
        ' id and line from row 0 of this result; after the delete that key is gone.
        Trh = eyaz.SQL_TABLO(Sorgu) : Sorgu = "" : Sorgu = "Update "
        Sorgu = Sorgu & eyaz.KUL.tfrm & "teklifdet"
        Sorgu = Sorgu & " SET a_kapamik = a_kapamik - " & Miktar
        Sorgu = Sorgu & " WHERE (a_tur = " & eyaz.NULN(Trh, 0, "a_tektur") & ") AND (a_id = " & eyaz.NULN(Trh, 0, "a_tekid") & ") AND (a_sira = " & eyaz.NULN(Trh, 0, "a_teksira") & ")"
        eyaz.SQL_KOS(Sorgu) : Sorgu = "DELETE "
        Sorgu = Sorgu & " FROM " & eyaz.KUL.tfrm
        Sorgu = Sorgu & "teklifbag" : Sorgu = Sorgu & " WHERE "
        Sorgu = Sorgu & " a_fistur  = " & FisTur & " and "
        Sorgu = Sorgu & " a_fisid   = " & FisID & " And "
        Sorgu = Sorgu & " a_fissira = " & FisSira & ""
        eyaz.SQL_KOS(Sorgu)
    End Sub
    ''' <summary>
    ''' Returns True when the account has no unpaid instalments (a_kalan not zero) due before Tarih.
    ''' Otherwise it shows the count and total, asks a Yes/No question through MKUTU with "HE", and
    ''' returns False only when the answer is XL_Hayir. For example, 3 overdue instalments of 400
    ''' each give "3 adet" and a total of 1,200 in the message.
    ''' </summary>
    Public Function Onceki_Taksit_Borcu(Cari_Id As Long, Tarih As String) As Boolean
        Dim Sorgu As String : Dim Trh As DataTable = New DataTable
        Dim Kalan As String = ""
        'TAKSİT DETAY
        Sorgu = "SELECT Count(1) As Adet, " &
                " SUM(a_kalan) AS kalan"
        ' Tarih is converted with TTAR.TR2UK before being embedded, so callers pass it in the
        ' format that conversion expects.
        Sorgu += " FROM " & eyaz.KUL.tper & "takdet WHERE " &
                 "(a_cari = " & Cari_Id & ") AND (a_ttarih < N'" & eyaz.TTAR.TR2UK(Tarih) &
                 "')"
        Sorgu += " AND (a_kalan <> 0)"
        Sorgu = Sorgu.Replace(eyaz.KUL.tper, eyaz.KUL.tper)
        ' Any "tbl_001_" text in the finished query, including text inside the period prefix, is
        ' rewritten to the company prefix.
        Sorgu = Sorgu.Replace("tbl_001_", eyaz.KUL.tfrm)
        Trh = eyaz.SQL_TABLO(Sorgu)
        Kalan = Format(eyaz.NULD(Trh, 0, "kalan"), "###,###.00")
        ' An aggregate without GROUP BY returns one row even when nothing matches, so the outcome
        ' for an account with no overdue instalments is decided by the sum check on the next line.
        If Trh.Rows.Count = 0 Then Return True
        If eyaz.NULD(Trh, 0, "kalan") = 0 Then Return True
        If eyaz.MKUTU("Seçilen Cari Hesabın " & eyaz.NULN(Trh, 0, "Adet") & " adet gecikmiş taksiti bulunmaktadır." &
                      vbCrLf & "Bu taksitlerin toplam tutarı : " & Kalan & " TL dir." & vbCrLf & "Devam Edilsin mi ?", "HE", "Uyarı") = eyaz.XL_Hayir Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Only displays a fixed message through eyaz.SORU with the "T" flag; no other work is done
    ''' here.
    ''' </summary>
    Public Sub main()
        eyaz.SORU("LannoLix", "LannoLix Yazılım Bilişim İletişim San.Tic.Ltd.Şti", "T")
    End Sub


    ''' <summary>
    ''' Reports whether the source record in table Yer already has an accounting voucher. csbmas is
    ''' keyed by a_id alone and stores its link in a_muhtur/a_muhid; every other table is keyed by
    ''' a_tur and a_id and uses mf_tur/mf_id. When muhmas holds the voucher, Ack is set to its date
    ''' and document number followed by AckSon, and the function returns True. Otherwise Ack is left
    ''' unchanged and it returns False.
    ''' </summary>
    Function MuhasebeKontrol(Yer As String, GTur As Int32, GIDD As Int64, ByRef Ack As String, AckSon As String) As Boolean
        Dim Sorgu As String = "" : Dim Trh As DataTable = New DataTable
        Dim Trh1 As DataTable = New DataTable
        Dim mtur As Int32 : Dim mID As Int64
        Select Case Yer
            Case "csbmas" 'Nakit Personel Ödemesi
                Sorgu = "" : Sorgu = "SELECT     a_muhtur, a_muhid"
                Sorgu = Sorgu & " FROM  " & eyaz.KUL.tper & Yer
                Sorgu = Sorgu & " WHERE (a_id = " & GIDD & ")"
                Trh1 = eyaz.SQL_TABLO(Sorgu)
                mtur = eyaz.NULN(Trh1, 0, "a_muhtur")
                mID = eyaz.NULN(Trh1, 0, "a_muhid")
            Case Else
                Sorgu = "" : Sorgu = "SELECT     mf_tur, mf_id"
                Sorgu = Sorgu & " FROM  " & eyaz.KUL.tper & Yer
                Sorgu = Sorgu & " WHERE (a_tur = " & GTur & ") AND (a_id = " & GIDD & ")"
                Trh1 = eyaz.SQL_TABLO(Sorgu)
                mtur = eyaz.NULN(Trh1, 0, "mf_tur")
                mID = eyaz.NULN(Trh1, 0, "mf_id")

        End Select
        Sorgu = "" : Sorgu = "SELECT  a_tarih, a_bno"
        Sorgu = Sorgu & " FROM  " & eyaz.KUL.tper & "muhmas"
        Sorgu = Sorgu & " WHERE (a_tur = " & mtur & ") AND (a_id = " & mID & ")"
        Trh = eyaz.SQL_TABLO(Sorgu)
        If Trh.Rows.Count = 0 Then
            Return False
        Else
            Ack = "Tarih   :" & eyaz.NULA(Trh, 0, "a_tarih") & vbCrLf
            Ack += "BelgeNo :" & eyaz.NULA(Trh, 0, "a_bno") & vbCrLf
            Ack += "Muhasebe Fişi Bulunmaktadır." & vbCrLf
            Ack += AckSon
            Return True
        End If
    End Function
    ''' <summary>
    ''' Deletes the accounting voucher linked to the source record in Yer. It returns True when no
    ''' voucher exists or after a full deletion. It returns False with Ack filled when more than one
    ''' source row shares the voucher, or when the mizmas delete reports failure. Unlike
    ''' MuhasebeKontrol, it has no csbmas branch and always reads mf_tur/mf_id.
    ''' </summary>
    Function MuhasebeEvrakSil(Yer As String, GTur As Int32, GIDD As Int64, ByRef Ack As String, AckSon As String) As Boolean
        Dim Sorgu As String = ""
        Dim Trh As DataTable = New DataTable : Dim Trh1 As DataTable = New DataTable
        Dim MuhSinif As New sinifmuh
        Dim skod As String = 0 : Dim sborc As Double = 0 : Dim salacak As Double = 0
        Dim indx As Int32 = 0
        'MUHASABE SİLME
        Sorgu = "" : Sorgu = "SELECT     mf_tur, mf_id"
        Sorgu = Sorgu & " FROM  " & eyaz.KUL.tper & Yer
        Sorgu = Sorgu & " WHERE (a_tur = " & GTur & ") AND (a_id = " & GIDD & ")"
        Trh1 = eyaz.SQL_TABLO(Sorgu)
        Dim mtur As Int32 = eyaz.NULN(Trh1, 0, "mf_tur")
        Dim mID As Int64 = eyaz.NULN(Trh1, 0, "mf_id")
        Sorgu = "" : Sorgu = "SELECT  a_tarih, a_bno"
        Sorgu = Sorgu & " FROM  " & eyaz.KUL.tper & "muhmas"
        Sorgu = Sorgu & " WHERE (a_tur = " & mtur & ") AND (a_id = " & mID & ")"
        Trh = eyaz.SQL_TABLO(Sorgu)
        If Trh.Rows.Count = 0 Then
            Return True
        Else
            ' Counting the rows in Yer that point to the same voucher decides ownership: exactly
            ' one row means this document alone owns it and it may be removed; more than one means
            ' it is shared and must be kept.
            Sorgu = "" : Sorgu = "SELECT   a_tur,a_id ,  mf_tur, mf_id"
            Sorgu = Sorgu & " FROM  " & eyaz.KUL.tper & Yer
            Sorgu = Sorgu & " WHERE (mf_tur = " & mtur & ") AND (mf_id = " & mID & ")"
            Trh1 = eyaz.SQL_TABLO(Sorgu)
            If Trh1.Rows.Count = 1 Then
                ' The ledger lines are read before anything is deleted, joined to muhpln for the
                ' account code and ordered by a_sira, so their debit and credit amounts are still
                ' available for the balance loop.
                Sorgu = "" : Sorgu = "SELECT " : Sorgu = Sorgu & " " & eyaz.KUL.tfrm & "muhpln.a_kod as skod, "
                Sorgu = Sorgu & " " & eyaz.KUL.tper & "muhdet.a_borc as sborc, "
                Sorgu = Sorgu & " " & eyaz.KUL.tper & "muhdet.a_alacak as salacak "
                Sorgu = Sorgu & " FROM " & eyaz.KUL.tper & "muhdet LEFT OUTER JOIN"
                Sorgu = Sorgu & " " & eyaz.KUL.tfrm & "muhpln ON " & eyaz.KUL.tper & "muhdet.a_kod = " & eyaz.KUL.tfrm & "muhpln.a_id"
                Sorgu = Sorgu & " WHERE "
                Sorgu = Sorgu & " " & eyaz.KUL.tper & "muhdet.a_tur = " & mtur & " AND "
                Sorgu = Sorgu & " " & eyaz.KUL.tper & "muhdet.a_id = " & mID & ""
                Sorgu = Sorgu & " ORDER BY " & eyaz.KUL.tper & "muhdet.a_sira"
                Trh = eyaz.SQL_TABLO(Sorgu, "T", True, True, True)
                Sorgu = "" : Sorgu = "DELETE FROM " & eyaz.KUL.tper & "mizmas"
                Sorgu = Sorgu & " WHERE  (a_tur = " & mtur & ") AND (a_id = " & mID & ")"
                ' The remaining deletions run only when SQL_KOS reports success for the mizmas
                ' delete.
                If eyaz.SQL_KOS(Sorgu) Then
                    Sorgu = "" : Sorgu = "DELETE FROM " & eyaz.KUL.tper & "mizdet"
                    Sorgu = Sorgu & " WHERE  (a_tur = " & mtur & ") AND (a_id = " & mID & ")"
                    eyaz.SQL_KOS(Sorgu)
                    indx = 0
                    ' Each ledger line's account code, debit and credit go to
                    ' sinifmuh.F_HP_bakiye_sil, one call per line, before the muhdet rows that
                    ' supplied them are removed.
                    For indx = 0 To Trh.Rows.Count - 1
                        skod = eyaz.NULA(Trh, indx, "skod")
                        sborc = eyaz.NULD(Trh, indx, "sborc")
                        salacak = eyaz.NULD(Trh, indx, "salacak")
                        MuhSinif.F_HP_bakiye_sil(skod, sborc, salacak)
                    Next
                    ' Detail lines, then the voucher header, then its notes are deleted, all keyed
                    ' by the same voucher type and id.
                    Sorgu = "DELETE FROM " & eyaz.KUL.tper & "muhdet" : Sorgu = Sorgu & " WHERE a_tur = " & mtur & " AND a_id = " & Val(mID) & ""
                    eyaz.SQL_KOS(Sorgu)
                    Sorgu = "DELETE FROM " & eyaz.KUL.tper & "muhmas" : Sorgu = Sorgu & " WHERE a_tur = " & mtur & " AND a_id = " & Val(mID) & ""
                    eyaz.SQL_KOS(Sorgu)
                    Sorgu = "DELETE FROM " & eyaz.KUL.tper & "nots" : Sorgu = Sorgu & " WHERE a_tur = " & mtur & " AND a_id = " & Val(mID) & ""
                    eyaz.SQL_KOS(Sorgu)
                    ' Clears every source document pointer to the deleted voucher, so none of them
                    ' refers to a missing muhmas row.
                    EntegreEvrakDuzelt(mtur, mID)
                    Return True
                Else
                    Ack = "Tarih   :" & eyaz.NULA(Trh, 0, "a_tarih") & vbCrLf
                    Ack += "BelgeNo :" & eyaz.NULA(Trh, 0, "a_bno") & vbCrLf
                    Ack += "Muhasebe Fişi Bulunmaktadır." & vbCrLf
                    Ack += AckSon
                    Return False
                End If
            Else
                If Trh1.Rows.Count > 1 Then
                    Ack = "Tarih   :" & eyaz.NULA(Trh, 0, "a_tarih") & vbCrLf
                    Ack += "BelgeNo :" & eyaz.NULA(Trh, 0, "a_bno") & vbCrLf
                    Ack += "Muhasebe Fişi Bulunmaktadır." & vbCrLf
                    Ack += AckSon
                    Return False
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Sets the voucher pointer columns to NULL on each listed table wherever they equal Tur/IDD.
    ''' csbmas uses a_muhtur/a_muhid, matching MuhasebeKontrol, and IK_Bordro is addressed with the
    ''' company prefix rather than the period prefix. Each UPDATE runs on its own, and no result is
    ''' checked.
    ''' </summary>
    Sub EntegreEvrakDuzelt(Tur As Int32, IDD As Int64)
        Dim Sorgu As String = "" : Sorgu = "Update " & eyaz.KUL.tper & "stkhmas" : Sorgu = Sorgu & " SET mf_tur = NULL, mf_id = NULL" : Sorgu = Sorgu & " WHERE (mf_tur = " & Tur & ") AND (mf_id = " & IDD & ")" : eyaz.SQL_KOS(Sorgu)
        Sorgu = "" : Sorgu = "Update " & eyaz.KUL.tper & "nakitgc" : Sorgu = Sorgu & " SET mf_tur = NULL, mf_id = NULL" : Sorgu = Sorgu & " WHERE (mf_tur = " & Tur & ") AND (mf_id = " & IDD & ")" : eyaz.SQL_KOS(Sorgu)
        Sorgu = "" : Sorgu = "Update " & eyaz.KUL.tper & "csbmas" : Sorgu = Sorgu & " SET a_muhtur = NULL, a_muhid = NULL" : Sorgu = Sorgu & " WHERE (a_muhtur = " & Tur & ") AND (a_muhid = " & IDD & ")" : eyaz.SQL_KOS(Sorgu)
        Sorgu = "" : Sorgu = "Update " & eyaz.KUL.tper & "nakitgc" : Sorgu = Sorgu & " SET mf_tur = NULL, mf_id = NULL" : Sorgu = Sorgu & " WHERE (mf_tur = " & Tur & ") AND (mf_id = " & IDD & ")" : eyaz.SQL_KOS(Sorgu)
        Sorgu = "" : Sorgu = "Update " & eyaz.KUL.tper & "smm" : Sorgu = Sorgu & " SET mf_tur = NULL, mf_id = NULL" : Sorgu = Sorgu & " WHERE (mf_tur = " & Tur & ") AND (mf_id = " & IDD & ")" : eyaz.SQL_KOS(Sorgu)
        Sorgu = "" : Sorgu = "Update " & eyaz.KUL.tper & "virmas" : Sorgu = Sorgu & " SET mf_tur = NULL, mf_id = NULL" : Sorgu = Sorgu & " WHERE (mf_tur = " & Tur & ") AND (mf_id = " & IDD & ")" : eyaz.SQL_KOS(Sorgu)
        Sorgu = "" : Sorgu = "Update " & eyaz.KUL.tfrm & "IK_Bordro" : Sorgu = Sorgu & " SET mf_tur = NULL, mf_id = NULL" : Sorgu = Sorgu & " WHERE (mf_tur = " & Tur & ") AND (mf_id = " & IDD & ")" : eyaz.SQL_KOS(Sorgu)
        Sorgu = "" : Sorgu = "Update " & eyaz.KUL.tper & "giderpus" : Sorgu = Sorgu & " SET mf_tur = NULL, mf_id = NULL" : Sorgu = Sorgu & " WHERE (mf_tur = " & Tur & ") AND (mf_id = " & IDD & ")" : eyaz.SQL_KOS(Sorgu)
    End Sub
    ''' <summary>
    ''' Exits at once when the user's PRM_Uyari is XL_Hayir. Otherwise it looks for any stock
    ''' document of account C_ID that has a note flagged a_uyar = 1, joining on a_tur and a_id, and
    ''' if one exists it opens CARI_NOTLARI modally with the account id in the C_ID control's Tag.
    ''' </summary>
    Public Sub UYARI_KONTROL(C_ID As Int64)
        Dim Trh As DataTable = New DataTable : If KUL.PRM_Uyari = XL_Hayir Then Exit Sub
        Dim Sorgu As String = ""
        Sorgu = "" : Sorgu = "SELECT " & KUL.tper & "stkhmas.a_cari_id, " & KUL.tper & "nots.a_uyar"
        Sorgu = Sorgu & " FROM " & KUL.tper & "stkhmas INNER JOIN"
        Sorgu = Sorgu & " " & KUL.tper & "nots ON " & KUL.tper & "stkhmas.a_tur = " & KUL.tper & "nots.a_tur AND " & KUL.tper & "stkhmas.a_id = " & KUL.tper & "nots.a_id"
        Sorgu = Sorgu & " WHERE (" & KUL.tper & "stkhmas.a_cari_id = " & C_ID & ") AND (" & KUL.tper & "nots.a_uyar = 1)"
        Trh = eyaz.SQL_TABLO(Sorgu)
        ' The row count is converted to Boolean, so any nonzero count opens the notes form.
        If Trh.Rows.Count Then
            Dim F As New CARI_NOTLARI()
            F.C_ID.Tag = C_ID
            F.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Recomputes a stock document's header totals from its detail lines where a_refsira is null.
    ''' a_isktop and a_kdvtop are the summed line discount and VAT, and a_tuttop is the summed line
    ''' amount minus a_giskonto taken from the first detail row. stkhmas is always updated; GC "G"
    ''' also updates stkgmas from stkgdet, and "C" also updates stkcmas from stkcdet. For example,
    ''' lines of 100 and 50 with a_giskonto 10 on the first row give a_tuttop 140.
    ''' </summary>
    Public Sub IMAS_GUN(GC As String, TUR As Int64, ID As Int64)
        Dim Sorgu As String = "" : Dim Trh As DataTable = New DataTable : Dim Trh1 As DataTable = New DataTable
        Sorgu = "" : Sorgu = "SELECT SUM(a_kdvtut) AS KDV, SUM(a_isktut) AS ISK, SUM(a_tutar) AS TUT"
        Sorgu = Sorgu & " FROM " & eyaz.KUL.tper & "stkhdet"
        Sorgu = Sorgu & " WHERE (a_tur = " & TUR & ") AND (a_id = " & ID & ") AND (a_refsira is null)"
        Trh = eyaz.SQL_TABLO(Sorgu) 'HİZMET FİŞİ ESAS MASTER YAZILACAK AMBAR HARİCİ BİR DURUM
        Sorgu = "" : Sorgu = "SELECT a_tur, a_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop"
        Sorgu = Sorgu & " FROM " & eyaz.KUL.tper & "stkhdet"
        Sorgu = Sorgu & " WHERE (a_tur = " & TUR & ") AND (a_id = " & ID & ") AND (a_refsira is null)"
        Trh1 = eyaz.SQL_TABLO(Sorgu) 'HİZMET FİŞİ ESAS MASTER YAZILACAK AMBAR HARİCİ BİR DURUM
        Sorgu = "UPDATE " & eyaz.KUL.tper & "stkhmas"
        Sorgu = Sorgu & " SET  "
        Sorgu = Sorgu & " a_isktop = " & eyaz.NULD(Trh, 0, "ISK") & ", "
        Sorgu = Sorgu & " a_kdvtop = " & eyaz.NULD(Trh, 0, "KDV") & ", "
        ' Subtraction binds tighter than &, so the difference is computed in VB as a Double and
        ' only then appended to the SQL text.
        Sorgu = Sorgu & " a_tuttop = " & eyaz.NULD(Trh, 0, "TUT") - eyaz.NULD(Trh1, 0, "a_giskonto") & ""
        Sorgu = Sorgu & " WHERE (a_tur = " & TUR & ") AND (a_id = " & ID & ")"
        eyaz.SQL_KOS(Sorgu)

        If GC = "G" Then
            Sorgu = "" : Sorgu = "SELECT SUM(a_kdvtut) AS KDV, SUM(a_isktut) AS ISK, SUM(a_tutar) AS TUT"
            Sorgu = Sorgu & " FROM " & eyaz.KUL.tper & "stkgdet"
            Sorgu = Sorgu & " WHERE (a_tur = " & TUR & ") AND (a_id = " & ID & ") AND (a_refsira is null)"
            Trh = eyaz.SQL_TABLO(Sorgu) 'HİZMET FİŞİ ESAS MASTER YAZILACAK AMBAR HARİCİ BİR DURUM

            Sorgu = "" : Sorgu = "SELECT a_tur, a_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop"
            Sorgu = Sorgu & " FROM " & eyaz.KUL.tper & "stkgdet"
            Sorgu = Sorgu & " WHERE (a_tur = " & TUR & ") AND (a_id = " & ID & ") AND (a_refsira is null)"
            Trh1 = eyaz.SQL_TABLO(Sorgu)
            'HİZMET FİŞİ ESAS MASTER YAZILACAK AMBAR HARİCİ BİR DURUM
            Sorgu = "UPDATE " & eyaz.KUL.tper & "stkgmas"
            Sorgu = Sorgu & " SET  "
            Sorgu = Sorgu & " a_isktop = " & eyaz.NULD(Trh, 0, "ISK") & ", "
            Sorgu = Sorgu & " a_kdvtop = " & eyaz.NULD(Trh, 0, "KDV") & ", "
            Sorgu = Sorgu & " a_tuttop = " & eyaz.NULD(Trh, 0, "TUT") - eyaz.NULD(Trh1, 0, "a_giskonto") & ""
            Sorgu = Sorgu & " WHERE (a_tur = " & TUR & ") AND (a_id = " & ID & ")"
            eyaz.SQL_KOS(Sorgu)
        End If
        If GC = "C" Then
            Sorgu = "" : Sorgu = "SELECT SUM(a_kdvtut) AS KDV, SUM(a_isktut) AS ISK, SUM(a_tutar) AS TUT"
            Sorgu = Sorgu & " FROM " & eyaz.KUL.tper & "stkcdet"
            Sorgu = Sorgu & " WHERE (a_tur = " & TUR & ") AND (a_id = " & ID & ") AND (a_refsira is null)"
            Trh = eyaz.SQL_TABLO(Sorgu) 'HİZMET FİŞİ ESAS MASTER YAZILACAK AMBAR HARİCİ BİR DURUM
            Sorgu = "" : Sorgu = "SELECT a_tur, a_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop"
            Sorgu = Sorgu & " FROM " & eyaz.KUL.tper & "stkcdet"
            Sorgu = Sorgu & " WHERE (a_tur = " & TUR & ") AND (a_id = " & ID & ") AND (a_refsira is null)"
            Trh1 = eyaz.SQL_TABLO(Sorgu)
            'HİZMET FİŞİ ESAS MASTER YAZILACAK AMBAR HARİCİ BİR DURUM
            Sorgu = "UPDATE " & eyaz.KUL.tper & "stkcmas"
            Sorgu = Sorgu & " SET  "
            Sorgu = Sorgu & " a_isktop = " & eyaz.NULD(Trh, 0, "ISK") & ", "
            Sorgu = Sorgu & " a_kdvtop = " & eyaz.NULD(Trh, 0, "KDV") & ", "
            Sorgu = Sorgu & " a_tuttop = " & eyaz.NULD(Trh, 0, "TUT") - eyaz.NULD(Trh1, 0, "a_giskonto") & ""
            Sorgu = Sorgu & " WHERE (a_tur = " & TUR & ") AND (a_id = " & ID & ")"
            eyaz.SQL_KOS(Sorgu)
        End If

    End Sub
    ''' <summary>
    ''' Returns True only when the user's PRM_Silme equals XL_Evet; otherwise it shows a warning and
    ''' returns False.
    ''' </summary>
    Public Function Kayit_Silebilirmi(ByRef F As System.Windows.Forms.Form) As Boolean
        Dim KayitSil As Boolean = False
        If eyaz.KUL.PRM_Silme <> eyaz.XL_Evet Then eyaz.SORU("Uyarı", "Kayıt silme hakkınız yok.", "T") : KayitSil = False Else KayitSil = True
        Return KayitSil
    End Function
    ''' <summary>
    ''' Same pattern as Kayit_Silebilirmi, but it checks PRM_BelgeIptal for cancelling an approval.
    ''' </summary>
    Public Function Onay_Silebilirmi(ByRef F As System.Windows.Forms.Form) As Boolean
        Dim OnaySil As Boolean = False
        If eyaz.KUL.PRM_BelgeIptal <> eyaz.XL_Evet Then eyaz.SORU("Uyarı", "Onay iptal hakkınız yok.", "T") : OnaySil = False Else OnaySil = True
        Return OnaySil
    End Function
    ''' <summary>
    ''' Fills label dg for stock code B with its group, code, name, points, the quantity in
    ''' warehouse DEP, the warehouse name and the overall a_kalan. It then colours the label from
    ''' the stock type whose name matches the stock's group.
    ''' </summary>
    Sub BAS_BILGI(B As String, ByRef dg As Label, DEP As Int64)
        Dim Sorgu As String = "" : Dim Trh As DataTable = New DataTable : Dim Trh1 As DataTable = New DataTable : Dim Trh2 As DataTable = New DataTable
        Sorgu = "" : dg.Text = ""
        Sorgu = "" : Sorgu += " SELECT a_id, a_kod, a_adi, a_grup1, a_puan,a_kalan"
        Sorgu = Sorgu & " FROM " & eyaz.KUL.tfrm & "stok "
        ' Single quotes in B are doubled so the code stays a valid N'' literal.
        Sorgu = Sorgu & " WHERE (a_kod = N'" & Replace(B, "'", "''") & "')"
        Trh = eyaz.SQL_TABLO(Sorgu) : dg.Text = "Stok Grubu : " & eyaz.NULA(Trh, 0, "a_grup1") & "  Stok : " & eyaz.NULA(Trh, 0, "a_kod") & "  " & eyaz.NULA(Trh, 0, "a_adi") & "  Puan:" & eyaz.NULD(Trh, 0, "a_puan") & "  "
        Sorgu = "" : Sorgu = "SELECT a_ambid, a_id, a_kalan"
        Sorgu = Sorgu & " FROM " & eyaz.KUL.tfrm & "stokdeg"
        ' stokdeg is keyed by the stock's internal a_id from the first query and the warehouse id,
        ' not by the code text.
        Sorgu = Sorgu & " WHERE (a_ambid = " & DEP & ") AND (a_id = " & eyaz.NULN(Trh, 0, "a_id") & ")"
        Trh1 = eyaz.SQL_TABLO(Sorgu)
        Sorgu = "" : Sorgu = "SELECT a_id, a_kod, a_adi"
        Sorgu = Sorgu & " FROM " & eyaz.KUL.tfrm & "ambar"
        Sorgu = Sorgu & " WHERE(a_id = " & DEP & ")"
        Trh2 = eyaz.SQL_TABLO(Sorgu)
        dg.Text += "       " & eyaz.NULA(Trh2, 0, "a_adi") & "  Deposundaki Miktar : " & eyaz.NULA(Trh1, 0, "a_kalan")
        dg.Text += " Genel Envanter : " & eyaz.NULA(Trh, 0, "a_kalan")
        Sorgu = "" : Sorgu = "SELECT a_id, a_kod, a_adi, a_uyar, a_renk"
        Sorgu = Sorgu & " FROM " & eyaz.KUL.tfrm & "stoktur"
        Sorgu = Sorgu & " WHERE (a_adi = N'" & Replace(eyaz.NULA(Trh, 0, "a_grup1"), "'", "''") & "')"
        Trh2 = eyaz.SQL_TABLO(Sorgu)
        ' The a_renk colour is used only when the matching stock type has a_uyar equal to XL_Evet
        ' and a nonzero a_renk; every other case falls back to DimGray.
        If eyaz.NULA(Trh2, 0, "a_uyar") = eyaz.XL_Evet Then
            ' FromArgb(Int32) treats the stored number as packed ARGB; for example, -65536
            ' (0xFFFF0000) gives opaque red.
            If eyaz.NULN(Trh2, 0, "a_renk") = 0 Then dg.BackColor = Color.DimGray Else dg.BackColor = Color.FromArgb(eyaz.NULN(Trh2, 0, "a_renk"))
        Else
            dg.BackColor = Color.DimGray
        End If
    End Sub


End Module
