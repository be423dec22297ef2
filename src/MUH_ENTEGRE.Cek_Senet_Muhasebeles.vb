' Turns the ticked cheque and note bordro rows of XGrid5 into paired journal lines for the ledger.
' Before looping, it reads the default account codes from tbl_me_kasa, tbl_me_cari, tbl_me_banka
' and tbl_me_ceksenet, using only row 0 of each result. For each detail row, the transaction type
' code ISLEMTURID decides whether lines are made, which account is debited and which is credited.
' A grid column can override the default account code. Both lines go through one shared
' FIS_ISLE.BILGI buffer, and FISE_EKLE is called after each side is filled. When ComboBox8 is on
' its first entry, each ticked row is then handed to MUH_MUHASEBELESTIR.
Imports DevExpress.XtraCharts
Imports System.Data.OleDb
Imports eyaz
Partial Public Class MUH_ENTEGRE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This walks the ticked bordro rows in XGrid5. For each qualifying cheque or note detail it
    ''' adds one debit line and one credit line to FIS_ISLE. When ComboBox8 is on its first entry,
    ''' it then posts each ticked grid row through MUH_MUHASEBELESTIR.
    ''' </summary>
    Sub CEK_SENET_MUHASEBELES()

        ' TRH2 is reused as the text of every SQL query below, so each query starts by clearing it
        ' or assigning it fresh.
        Dim TRH2 As String = ""
        ' dt first holds the MAX(a_sira) result and is then overwritten at each grid row by the
        ' bordro detail query. The sequence number is therefore read from it once, before the loop
        ' starts.
        Dim dt As New DataTable
        Dim dt1 As New DataTable
        Dim K As Integer = 0
        Dim J As Integer = 0
        Dim dtS As New DataTable
        Dim dtC As New DataTable
        Dim dtK As New DataTable
        Dim dtCS As New DataTable
        Dim dtiskodu As New DataTable
        Dim AKTPID As Integer = 0
        Dim BCSIDN As Integer = 0
        Dim ISLEMTURID As Integer = 0
        Dim MUHKUR As Double = 0.0#
        Dim DNMKAY As Boolean = False
        Dim IDI As Integer = 0


        ' IDI and every Val(ComboBox5.SelectedValue) below read the same selection. All four
        ' account-settings tables are therefore fetched for one a_sabid and the current firm
        ' KUL.FIRMA.
        IDI = Val(ComboBox5.SelectedValue)
        Dim ACIKLAMA As String = ""


        TRH2 = ""
        TRH2 = "SELECT a_fid, a_sabid, a_gvmal"
        TRH2 = TRH2 & " FROM tbl_me_kasa"
        TRH2 = TRH2 & " WHERE (a_fid = " & KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox5.SelectedValue) & ")"
        ' a_gvmal from row 0 is the default account code for debit codes 12 and 22 and for credit
        ' code 34, used when the grid row's kasamkod is empty.
        dtK = SQL_TABLO(TRH2, "DT", False, False, False)

        TRH2 = ""
        TRH2 = TRH2 & " SELECT a_fid, "
        TRH2 = TRH2 & " a_alici, a_aliciuv, a_satici, a_saticiuv"
        TRH2 = TRH2 & " FROM tbl_me_cari"
        TRH2 = TRH2 & " WHERE a_fid = " & KUL.FIRMA & " AND a_sabid = " & IDI & ""
        ' a_alici and a_satici from row 0 are the fallback codes whenever the grid row's aliskod
        ' or satiskod column is empty.
        dtC = SQL_TABLO(TRH2, "DT", False, False, False)

        TRH2 = ""
        TRH2 = "SELECT a_fid, a_sabid, a_carihesap, a_komisyonhes, a_hazirdeghes, a_bankakredi, "
        TRH2 = TRH2 & " a_takascek, a_tahsilsenet,"
        TRH2 = TRH2 & " a_kesilencek, a_teminatsenet, a_teminatcek "
        TRH2 = TRH2 & " FROM tbl_me_banka"
        TRH2 = TRH2 & " WHERE (a_fid = " & KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox5.SelectedValue) & ")"
        ' Bank defaults used when the matching grid override is empty. a_takascek serves codes 7,
        ' 13, 15 and 17, a_tahsilsenet serves 8, 23, 25 and 27, a_teminatcek and a_teminatsenet
        ' serve 9/10 and their follow-ups, and a_carihesap serves 13/23 debit and 32 credit.
        dtS = SQL_TABLO(TRH2, "DT", False, False, False)

        TRH2 = ""
        TRH2 = "SELECT a_fid, a_sabid, a_eldekicek, a_eldekisenet, a_protestosenet, a_borcsenet, "
        TRH2 = TRH2 & " a_provmasraf, a_protestomasraf, a_karsiliksizcek, a_verilencek, a_tahedlmycek, a_tahedlmysen"
        TRH2 = TRH2 & " FROM tbl_me_ceksenet"
        TRH2 = TRH2 & " WHERE (a_fid = " & KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox5.SelectedValue) & ")"
        ' Cheque and note accounts from row 0 are used without any grid override. Examples are
        ' a_eldekicek, a_eldekisenet, a_karsiliksizcek, a_protestosenet, a_borcsenet and
        ' a_verilencek, plus a_tahedlmycek and a_tahedlmysen for codes 20 and 30.
        dtCS = SQL_TABLO(TRH2, "DT", False, False, False)

        Dim FIS_ISLE As New sinifmuh.FIS_ISLE
        ' BILGI is cleared only here, once per run. Later lines overwrite only the fields they
        ' set, so any field not set for a line keeps the value from the previous FISE_EKLE call.
        FIS_ISLE.BILGI_TEMIZLE()

        TRH2 = ""
        TRH2 = "SELECT MAX(a_sira) AS EB"
        TRH2 = TRH2 & " FROM tbl_gmuhent"
        dt = SQL_TABLO(TRH2, "DT", False, False, False)

        ' The next sequence number is taken from the highest a_sira in tbl_gmuhent. Because
        ' p01_msay is incremented again before each FISE_EKLE, a MAX of 40 starts the counter at
        ' 41. The first debit line then gets 42 and its credit line gets 43.
        FIS_ISLE.BILGI.p01_msay = NULN(dt, 0, "EB") + 1
        FIS_ISLE.BILGI.p14_akdv = 0.0#
        FIS_ISLE.BILGI.p15_aktip = ""
        FIS_ISLE.BILGI.p16_akid = 0

        ' K runs over every grid row, ticked or not. The ComboBox8 check at the bottom of the loop
        ' tests a_sec again on its own.
        For K = 0 To XGrid5.X_RowCount - 1
            ' Only ticked rows add lines. DNMKAY is reset here and again for each detail
            ' row.
            If XGrid5.X_NULA(K, "a_sec") Then
                DNMKAY = False
                ' a_tur and a_id of the grid row identify the bordro master. Both go into the
                ' WHERE clause of the detail query, so a row matches only the master with that id
                ' and that type.
                AKTPID = XGrid5.X_NULN(K, "a_tur")
                BCSIDN = XGrid5.X_NULN(K, "a_id")

                ' The detail query joins master to detail to card to transaction-type name with
                ' LEFT OUTER JOINs. A master with no detail rows still returns one row, whose
                ' detail columns are null.
                TRH2 = ""
                TRH2 = "SELECT "
                TRH2 = TRH2 & " csbmas.a_id , "
                TRH2 = TRH2 & " csbmas.a_tur , "
                TRH2 = TRH2 & " cskart.a_id AS detid, "
                TRH2 = TRH2 & " csbdet.a_isturid AS isltur, "
                TRH2 = TRH2 & " csistur.a_adi AS isladi, "
                TRH2 = TRH2 & " cskart.a_tutar AS tutar, "
                TRH2 = TRH2 & " cskart.a_vadetar AS vadetar, "
                TRH2 = TRH2 & " cskart.a_portno, "
                TRH2 = TRH2 & " cskart.a_serino, "
                TRH2 = TRH2 & " cskart.a_borclu,"
                TRH2 = TRH2 & " cskart.a_bankaid,"
                TRH2 = TRH2 & " cskart.a_did,"
                TRH2 = TRH2 & " cskart.a_dkur"
                TRH2 = TRH2 & " FROM tbl_001_01_csbmas AS csbmas"
                TRH2 = TRH2 & " LEFT OUTER JOIN tbl_001_01_csbdet AS csbdet ON csbmas.a_id = csbdet.a_masid"
                TRH2 = TRH2 & " LEFT OUTER JOIN tbl_001_01_cskart AS cskart ON csbdet.a_kartid = cskart.a_id"
                TRH2 = TRH2 & " LEFT OUTER JOIN tbl_001_01_csistur AS csistur ON csbdet.a_isturid = csistur.a_id"
                TRH2 = TRH2 & " WHERE (csbmas.a_id = " & BCSIDN & ") and (csbmas.a_tur = " & AKTPID & ") "
                ' The order of the two Replace calls matters. The longer prefix tbl_001_01_ must
                ' become KUL.tper first. If tbl_001_ were replaced first, tbl_001_01_csbmas would
                ' turn into KUL.tfrm followed by 01_csbmas and would never match the period
                ' prefix.
                TRH2 = Replace(TRH2, "tbl_001_01_", KUL.tper)
                TRH2 = Replace(TRH2, "tbl_001_", KUL.tfrm)

                dt = SQL_TABLO(TRH2, "T", True, True, True)
                ' Each detail row is one cheque or note card in the bordro. A card that qualifies
                ' adds exactly two journal lines, one debit and one credit, both for that card's
                ' tutar.
                For J = 0 To dt.Rows.Count - 1

                    ' A type code with no line below leaves DNMKAY False, so such a detail row
                    ' adds no journal lines.
                    DNMKAY = False
                    ISLEMTURID = NULN(dt, J, "isltur")


                    ' Codes 19, 29, 35 and 36 are set False explicitly. Codes 37 to 40, 42 and
                    ' anything above 43 match no line and stay False. Every code set True here has
                    ' exactly one debit branch and one credit branch below.
                    If ISLEMTURID = 1 Then
                        DNMKAY = True 'ÖDEME ALINMIŞTIR
                    End If

                    If ISLEMTURID = 2 Then DNMKAY = True 'TAHSİLAT CARİDEN ALINMIŞTIR
                    If ISLEMTURID = 3 Then DNMKAY = True 'ÖDEME ELDEN YAPILMIŞTIR
                    If ISLEMTURID = 4 Then DNMKAY = True 'TAHSİLAT ELDEN ALINMIŞTIR
                    If ISLEMTURID = 5 Then DNMKAY = True 'ÖDEME BANKADAN YAPILMIŞTIR
                    If ISLEMTURID = 6 Then DNMKAY = True 'TAHSİLAT BANKAYA YAPILMIŞTIR
                    If ISLEMTURID = 7 Then DNMKAY = True 'BANKAYA TAHSİLE VERİLDİ
                    If ISLEMTURID = 8 Then DNMKAY = True 'BANKADAN TAHSİL EDİLDİ
                    If ISLEMTURID = 9 Then DNMKAY = True 'TEMİNATA VERİLDİ.
                    If ISLEMTURID = 10 Then DNMKAY = True 'TEMİNATTAN ÇIKARILDI
                    If ISLEMTURID = 11 Then DNMKAY = True 'CARİ BORÇLAR TEDİYE EDİLDİ
                    If ISLEMTURID = 12 Then DNMKAY = True 'KASA BORÇLARI TEDİYE EDİLDİ
                    If ISLEMTURID = 13 Then DNMKAY = True 'BANKA BORÇLARI TEDİYE EDİLDİ
                    If ISLEMTURID = 14 Then DNMKAY = True 'TEDİYE EDİLEMEDİ
                    If ISLEMTURID = 15 Then DNMKAY = True 'CİRODAN KALDIRILDI
                    If ISLEMTURID = 16 Then DNMKAY = True 'İADE EDİLDİ
                    If ISLEMTURID = 17 Then DNMKAY = True 'EL DEĞİŞTİRİLDİ.
                    If ISLEMTURID = 18 Then DNMKAY = True 'KARŞILIKSIZ İŞLEMİ YAPIL.
                    If ISLEMTURID = 19 Then DNMKAY = False 'KARŞILIKSIZ İŞLEMİ GERİ AL.
                    If ISLEMTURID = 20 Then DNMKAY = True 'TAHSİLATTAN ÇIKARILDI
                    If ISLEMTURID = 21 Then DNMKAY = True 'CARİ BORÇLAR ÖDENDİ
                    If ISLEMTURID = 22 Then DNMKAY = True 'KASA BORÇLARI ÖDENDİ
                    If ISLEMTURID = 23 Then DNMKAY = True 'BANKA BORÇLARI ÖDENDİ
                    If ISLEMTURID = 24 Then DNMKAY = True 'ÖDENEMEDİ
                    If ISLEMTURID = 25 Then DNMKAY = True 'CİRODAN KALDIRILDI
                    If ISLEMTURID = 26 Then DNMKAY = True 'TAHSİLATA İADE EDİLDİ
                    If ISLEMTURID = 27 Then DNMKAY = True 'TAHSİLATA EL DEĞİŞTİRİLDİ
                    If ISLEMTURID = 28 Then DNMKAY = True 'TAHSİLATA KARŞILIKSIZ İŞ.
                    If ISLEMTURID = 29 Then DNMKAY = False 'TAHSİLATA KARŞILIKSİZİŞ.GERİAL
                    If ISLEMTURID = 30 Then DNMKAY = True 'ÖDEMEDEN ÇIKARILDI
                    If ISLEMTURID = 31 Then DNMKAY = True 'ÖDEMEYE BANKADAN ÖDENDİ
                    If ISLEMTURID = 32 Then DNMKAY = True 'ÖDEMEYE KASADAN ÖDENDİ
                    If ISLEMTURID = 33 Then DNMKAY = True 'ÖDEMEYE SENETLE ÖDENDİ
                    If ISLEMTURID = 34 Then DNMKAY = True 'ÇALINTI.KAYIP.YANMA ÖDEME.
                    If ISLEMTURID = 35 Then DNMKAY = False 'TEKRAR EKLENDİ.
                    If ISLEMTURID = 36 Then DNMKAY = False 'TEKRAR ÇIKARıLDı.

                    If ISLEMTURID = 41 Then DNMKAY = True 'PROTESTOYA VERİLDİ.
                    If ISLEMTURID = 43 Then DNMKAY = True 'KARŞILIKSIZ İŞARETLENDİ.

                    ' When ComboBox7 is on its first entry, a grid row whose mf_tur is non-zero is
                    ' skipped for every detail, even when its type code was enabled above.
                    If ComboBox7.SelectedIndex = 0 Then
                        If XGrid5.X_NULN(K, "mf_tur") <> 0 Then DNMKAY = False
                    End If

                    If DNMKAY = True Then
                        ' Debit-line header fields. The due date comes from the card, while date,
                        ' document number, party name, bordro type, bordro id and the description
                        ' come from the grid row, so all cards of one bordro share them.
                        FIS_ISLE.BILGI.p05_a_vtar = NULA(dt, J, "vadetar")
                        FIS_ISLE.BILGI.p05_a_tar = XGrid5.X_NULA(K, "a_tarih")
                        FIS_ISLE.BILGI.p11_BELGENO = XGrid5.X_NULA(K, "a_kod")
                        FIS_ISLE.BILGI.p12_cariadi = XGrid5.X_NULA(K, "a_adi")
                        ' ACIKLAMA joins the row's a_kod and a_adi. For example, a_kod "B-7" and
                        ' a_adi "Merkez" give "B-7 Bordo Numaralı Merkez". It is built here only,
                        ' so the credit side and the later MUH_MUHASEBELESTIR call use this value.
                        ACIKLAMA = XGrid5.X_NULA(K, "a_kod") & " Bordo Numaralı " & XGrid5.X_NULA(K, "a_adi")
                        FIS_ISLE.BILGI.p03_a_tur = XGrid5.X_NULN(K, "a_tur")
                        FIS_ISLE.BILGI.p04_a_id = XGrid5.X_NULN(K, "a_id")
                        FIS_ISLE.BILGI.p17_fisack = XGrid5.X_NULA(K, "a_aciklama")
                        FIS_ISLE.BILGI.p02_mtur = "MA"
                        FIS_ISLE.BILGI.p13_ACKTUR = 1

                        '****************************************************************
                        '****************************************************************
                        '************BORÇ**************BORÇ**********BORÇ*****************
                        '****************************************************************
                        '****************************************************************

                        If ISLEMTURID = 1 Or ISLEMTURID = 16 Or ISLEMTURID = 17 Then
                            ' Every account branch follows the same pattern. First it sets the
                            ' account code p07_muhkod, then it asks HPS.F_HP_BUL for that code.
                            ' When the call returns True, p06_muhid takes HPS.BILGI.a_01_id, and
                            ' otherwise p06_muhid is set to 0.
                            FIS_ISLE.BILGI.p07_muhkod = NULA(dtCS, 0, "a_eldekicek")
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 2 Or ISLEMTURID = 26 Or ISLEMTURID = 27 Then
                            FIS_ISLE.BILGI.p07_muhkod = NULA(dtCS, 0, "a_eldekisenet")
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 3 Or ISLEMTURID = 4 Or ISLEMTURID = 5 Or ISLEMTURID = 6 Or ISLEMTURID = 41 Then
                            ' A non-empty satiskod on the grid row overrides the cari default
                            ' a_satici. For example, an empty satiskod with a_satici "320.01"
                            ' debits "320.01".
                            If XGrid5.X_NULA(K, "satiskod") = "" Then
                                FIS_ISLE.BILGI.p07_muhkod = NULA(dtC, 0, "a_satici")
                            Else
                                FIS_ISLE.BILGI.p07_muhkod = XGrid5.X_NULA(K, "satiskod")
                            End If
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 11 Or ISLEMTURID = 21 Then
                            If XGrid5.X_NULA(K, "aliskod") = "" Then
                                FIS_ISLE.BILGI.p07_muhkod = NULA(dtC, 0, "a_alici")
                            Else
                                FIS_ISLE.BILGI.p07_muhkod = XGrid5.X_NULA(K, "aliskod")
                            End If
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 7 Then
                            If XGrid5.X_NULA(K, "bankatahkod") = "" Then
                                FIS_ISLE.BILGI.p07_muhkod = NULA(dtS, 0, "a_takascek")
                            Else
                                FIS_ISLE.BILGI.p07_muhkod = XGrid5.X_NULA(K, "bankatahkod")
                            End If
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 8 Then
                            If XGrid5.X_NULA(K, "bankatahskod") = "" Then
                                FIS_ISLE.BILGI.p07_muhkod = NULA(dtS, 0, "a_tahsilsenet")
                            Else
                                FIS_ISLE.BILGI.p07_muhkod = XGrid5.X_NULA(K, "bankatahskod")
                            End If
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 9 Then
                            If XGrid5.X_NULA(K, "bankatemkod") = "" Then
                                FIS_ISLE.BILGI.p07_muhkod = NULA(dtS, 0, "a_teminatcek")
                            Else
                                FIS_ISLE.BILGI.p07_muhkod = XGrid5.X_NULA(K, "bankatemkod")
                            End If
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 10 Then
                            If XGrid5.X_NULA(K, "bankatemskod") = "" Then
                                FIS_ISLE.BILGI.p07_muhkod = NULA(dtS, 0, "a_teminatsenet")
                            Else
                                FIS_ISLE.BILGI.p07_muhkod = XGrid5.X_NULA(K, "bankatemskod")
                            End If
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 12 Or ISLEMTURID = 22 Then
                            If XGrid5.X_NULA(K, "kasamkod") = "" Then
                                FIS_ISLE.BILGI.p07_muhkod = NULA(dtK, 0, "a_gvmal")
                            Else
                                FIS_ISLE.BILGI.p07_muhkod = XGrid5.X_NULA(K, "kasamkod")
                            End If
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 13 Or ISLEMTURID = 23 Then
                            If XGrid5.X_NULA(K, "bankamkod") = "" Then
                                FIS_ISLE.BILGI.p07_muhkod = NULA(dtS, 0, "a_carihesap")
                            Else
                                FIS_ISLE.BILGI.p07_muhkod = XGrid5.X_NULA(K, "bankamkod")
                            End If
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 14 Or ISLEMTURID = 15 Or ISLEMTURID = 18 Then
                            FIS_ISLE.BILGI.p07_muhkod = NULA(dtCS, 0, "a_karsiliksizcek")
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 43 Then
                            FIS_ISLE.BILGI.p07_muhkod = NULA(dtCS, 0, "a_eldekicek")
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 20 Then
                            FIS_ISLE.BILGI.p07_muhkod = NULA(dtCS, 0, "a_tahedlmycek")
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 24 Or ISLEMTURID = 25 Or ISLEMTURID = 28 Then
                            FIS_ISLE.BILGI.p07_muhkod = NULA(dtCS, 0, "a_protestosenet")
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 30 Then
                            FIS_ISLE.BILGI.p07_muhkod = NULA(dtCS, 0, "a_tahedlmysen")
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If


                        ' Codes 31 and 32 look up the account linked to the card's own bank
                        ' through banka.a_hpidverilencek. The table names are built from KUL.tfrm
                        ' directly rather than through the Replace step. When the join yields no
                        ' a_kod, the a_verilencek default from tbl_me_ceksenet is used instead.
                        If ISLEMTURID = 31 Or ISLEMTURID = 32 Then
                            TRH2 = ""
                            TRH2 = "SELECT " & KUL.tfrm & "muhpln.a_kod"
                            TRH2 = TRH2 & " FROM " & KUL.tfrm & "banka INNER JOIN"
                            TRH2 = TRH2 & " " & KUL.tfrm & "muhpln ON " & KUL.tfrm & "banka.a_hpidverilencek = " & KUL.tfrm & "muhpln.a_id"
                            TRH2 = TRH2 & " WHERE " & KUL.tfrm & "banka.a_id = " & NULN(dt, J, "a_bankaid")
                            dtiskodu = SQL_TABLO(TRH2, "T", False, False, False)
                            If NULA(dtiskodu, 0, "a_kod") <> "" Then
                                FIS_ISLE.BILGI.p07_muhkod = NULA(dtiskodu, 0, "a_kod")
                            Else
                                FIS_ISLE.BILGI.p07_muhkod = NULA(dtCS, 0, "a_verilencek")
                            End If
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If


                        ' Codes 33 and 34 debit the a_borcsenet account from the cheque/note
                        ' settings, with no grid override.
                        If ISLEMTURID = 33 Or ISLEMTURID = 34 Then
                            FIS_ISLE.BILGI.p07_muhkod = NULA(dtCS, 0, "a_borcsenet")
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If
                        ' Marks the line as a CEKSENET entry tied to the bordro id. a_did and
                        ' a_dkur are set only on the debit side, so the credit line added next
                        ' keeps the same values.
                        FIS_ISLE.BILGI.p14_akdv = 0.0#
                        FIS_ISLE.BILGI.p15_aktip = "CEKSENET"
                        FIS_ISLE.BILGI.p16_akid = XGrid5.X_NULN(K, "a_id")
                        ' The debit side carries the card amount and zero credit. The credit side
                        ' below reverses this, so each card adds a balanced pair of equal amounts.
                        FIS_ISLE.BILGI.p09_mborc = NULD(dt, J, "tutar")
                        FIS_ISLE.BILGI.p10_malac = 0
                        FIS_ISLE.BILGI.p18_did = NULD(dt, J, "a_did")
                        FIS_ISLE.BILGI.p19_dkur = NULD(dt, J, "a_dkur")
                        FIS_ISLE.BILGI.p01_msay = FIS_ISLE.BILGI.p01_msay + 1
                        ' ComboBox4.SelectedIndex is passed to FISE_EKLE for both lines of every
                        ' card, so all lines of one run share that choice.
                        FIS_ISLE.FISE_EKLE(ComboBox4.SelectedIndex)

                        '****************************************************************
                        '****************************************************************
                        '************ALACAK************ALACAK*VEEE*********************
                        '****************************************************************
                        '****************************************************************

                        FIS_ISLE.BILGI.p05_a_vtar = NULA(dt, J, "vadetar")
                        ' The credit side sets the same header fields again from the same grid row
                        ' and card. It does not rebuild ACIKLAMA, because that text does not
                        ' depend on which side is being written.
                        FIS_ISLE.BILGI.p05_a_tar = XGrid5.X_NULA(K, "a_tarih")
                        FIS_ISLE.BILGI.p11_BELGENO = XGrid5.X_NULA(K, "a_kod")
                        FIS_ISLE.BILGI.p12_cariadi = XGrid5.X_NULA(K, "a_adi")
                        FIS_ISLE.BILGI.p03_a_tur = XGrid5.X_NULN(K, "a_tur")
                        FIS_ISLE.BILGI.p04_a_id = XGrid5.X_NULN(K, "a_id")
                        FIS_ISLE.BILGI.p17_fisack = XGrid5.X_NULA(K, "a_aciklama")
                        FIS_ISLE.BILGI.p02_mtur = "MA"
                        FIS_ISLE.BILGI.p13_ACKTUR = 1

                        ' Codes 1 and 2 credit the customer side. A non-empty aliskod on the grid
                        ' row is used first, and a_alici from tbl_me_cari is the fallback.
                        If ISLEMTURID = 1 Or ISLEMTURID = 2 Then
                            If XGrid5.X_NULA(K, "aliskod") = "" Then
                                FIS_ISLE.BILGI.p07_muhkod = NULA(dtC, 0, "a_alici")
                            Else
                                FIS_ISLE.BILGI.p07_muhkod = XGrid5.X_NULA(K, "aliskod")
                            End If
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 16 Or ISLEMTURID = 18 Or ISLEMTURID = 26 Or ISLEMTURID = 28 Or ISLEMTURID = 31 Or ISLEMTURID = 33 Then
                            If XGrid5.X_NULA(K, "satiskod") = "" Then
                                FIS_ISLE.BILGI.p07_muhkod = NULA(dtC, 0, "a_satici")
                            Else
                                FIS_ISLE.BILGI.p07_muhkod = XGrid5.X_NULA(K, "satiskod")
                            End If
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        ' Code 3 credits the card's bank account through the same banka-to-muhpln
                        ' lookup as debit codes 31 and 32. It falls back to a_verilencek when that
                        ' bank has no linked account code.
                        If ISLEMTURID = 3 Then
                            TRH2 = ""
                            TRH2 = "SELECT " & KUL.tfrm & "muhpln.a_kod"
                            TRH2 = TRH2 & " FROM " & KUL.tfrm & "banka INNER JOIN"
                            TRH2 = TRH2 & " " & KUL.tfrm & "muhpln ON " & KUL.tfrm & "banka.a_hpidverilencek = " & KUL.tfrm & "muhpln.a_id"
                            TRH2 = TRH2 & " WHERE " & KUL.tfrm & "banka.a_id = " & NULN(dt, J, "a_bankaid")
                            dtiskodu = SQL_TABLO(TRH2, "T", False, False, False)
                            If NULA(dtiskodu, 0, "a_kod") <> "" Then
                                FIS_ISLE.BILGI.p07_muhkod = NULA(dtiskodu, 0, "a_kod")
                            Else
                                FIS_ISLE.BILGI.p07_muhkod = NULA(dtCS, 0, "a_verilencek")
                            End If
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 43 Then
                            FIS_ISLE.BILGI.p07_muhkod = NULA(dtCS, 0, "a_karsiliksizcek")
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        ' Codes 43 and 14 reverse each other's accounts. Code 43 debits
                        ' a_eldekicek and credits a_karsiliksizcek, while code 14 debits
                        ' a_karsiliksizcek and credits a_eldekicek.
                        If ISLEMTURID = 5 Or ISLEMTURID = 7 Or ISLEMTURID = 9 Or ISLEMTURID = 11 Or ISLEMTURID = 12 Or ISLEMTURID = 14 Or ISLEMTURID = 41 Then
                            FIS_ISLE.BILGI.p07_muhkod = NULA(dtCS, 0, "a_eldekicek")
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 4 Then
                            FIS_ISLE.BILGI.p07_muhkod = NULA(dtCS, 0, "a_borcsenet")
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 6 Or ISLEMTURID = 8 Or ISLEMTURID = 10 Or ISLEMTURID = 21 Or ISLEMTURID = 22 Or ISLEMTURID = 24 Then
                            FIS_ISLE.BILGI.p07_muhkod = NULA(dtCS, 0, "a_eldekisenet")
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 13 Then
                            ' For code 13, the grid row's oncekidrm picks the bank account to
                            ' credit. A value of 7 uses the collection account, bankatahkod or
                            ' a_takascek, and a value of 9 uses the guarantee account, bankatemkod
                            ' or a_teminatcek. For example, a row with oncekidrm 9 and an empty
                            ' bankatemkod credits a_teminatcek.
                            If XGrid5.X_NULN(K, "oncekidrm") = 7 Then
                                If XGrid5.X_NULA(K, "bankatahkod") = "" Then
                                    FIS_ISLE.BILGI.p07_muhkod = NULA(dtS, 0, "a_takascek")
                                Else
                                    FIS_ISLE.BILGI.p07_muhkod = XGrid5.X_NULA(K, "bankatahkod")
                                End If
                            End If
                            If XGrid5.X_NULN(K, "oncekidrm") = 9 Then
                                If XGrid5.X_NULA(K, "bankatemkod") = "" Then
                                    FIS_ISLE.BILGI.p07_muhkod = NULA(dtS, 0, "a_teminatcek")
                                Else
                                    FIS_ISLE.BILGI.p07_muhkod = XGrid5.X_NULA(K, "bankatemkod")
                                End If
                            End If

                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        ' Code 23 is the note-side counterpart of code 13. An oncekidrm of 8
                        ' credits bankatahskod or a_tahsilsenet, and an oncekidrm of 10 credits
                        ' bankatemskod or a_teminatsenet.
                        If ISLEMTURID = 23 Then
                            If XGrid5.X_NULN(K, "oncekidrm") = 8 Then
                                If XGrid5.X_NULA(K, "bankatahskod") = "" Then
                                    FIS_ISLE.BILGI.p07_muhkod = NULA(dtS, 0, "a_tahsilsenet")
                                Else
                                    FIS_ISLE.BILGI.p07_muhkod = XGrid5.X_NULA(K, "bankatahskod")
                                End If
                            End If

                            If XGrid5.X_NULN(K, "oncekidrm") = 10 Then
                                If XGrid5.X_NULA(K, "bankatemskod") = "" Then
                                    FIS_ISLE.BILGI.p07_muhkod = NULA(dtS, 0, "a_teminatsenet")
                                Else
                                    FIS_ISLE.BILGI.p07_muhkod = XGrid5.X_NULA(K, "bankatemskod")
                                End If
                            End If

                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        ' Codes 15 and 17 use the same oncekidrm 7 or 9 choice as code 13. Code 17
                        ' debits a_eldekicek, so for a card with previous state 7 the amount moves
                        ' from the bank collection account back to the cheque account.
                        If ISLEMTURID = 15 Or ISLEMTURID = 17 Then
                            If XGrid5.X_NULN(K, "oncekidrm") = 7 Then
                                If XGrid5.X_NULA(K, "bankatahkod") = "" Then
                                    FIS_ISLE.BILGI.p07_muhkod = NULA(dtS, 0, "a_takascek")
                                Else
                                    FIS_ISLE.BILGI.p07_muhkod = XGrid5.X_NULA(K, "bankatahkod")
                                End If
                            End If
                            If XGrid5.X_NULN(K, "oncekidrm") = 9 Then
                                If XGrid5.X_NULA(K, "bankatemkod") = "" Then
                                    FIS_ISLE.BILGI.p07_muhkod = NULA(dtS, 0, "a_teminatcek")
                                Else
                                    FIS_ISLE.BILGI.p07_muhkod = XGrid5.X_NULA(K, "bankatemkod")
                                End If
                            End If
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 20 Then
                            FIS_ISLE.BILGI.p07_muhkod = NULA(dtCS, 0, "a_karsiliksizcek")
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        ' Codes 25 and 27 use the same oncekidrm 8 or 10 choice as code 23, and
                        ' credit the bank account that held the note before.
                        If ISLEMTURID = 25 Or ISLEMTURID = 27 Then
                            If XGrid5.X_NULN(K, "oncekidrm") = 8 Then
                                If XGrid5.X_NULA(K, "bankatahskod") = "" Then
                                    FIS_ISLE.BILGI.p07_muhkod = NULA(dtS, 0, "a_tahsilsenet")
                                Else
                                    FIS_ISLE.BILGI.p07_muhkod = XGrid5.X_NULA(K, "bankatahskod")
                                End If
                            End If

                            If XGrid5.X_NULN(K, "oncekidrm") = 10 Then
                                If XGrid5.X_NULA(K, "bankatemskod") = "" Then
                                    FIS_ISLE.BILGI.p07_muhkod = NULA(dtS, 0, "a_teminatsenet")
                                Else
                                    FIS_ISLE.BILGI.p07_muhkod = XGrid5.X_NULA(K, "bankatemskod")
                                End If
                            End If
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        If ISLEMTURID = 30 Then
                            FIS_ISLE.BILGI.p07_muhkod = NULA(dtCS, 0, "a_protestosenet")
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        ' Code 32 credits the bank's current account, bankamkod or a_carihesap. It
                        ' is debited with the bank-specific given-cheque account looked up above.
                        If ISLEMTURID = 32 Then
                            If XGrid5.X_NULA(K, "bankamkod") = "" Then
                                FIS_ISLE.BILGI.p07_muhkod = NULA(dtS, 0, "a_carihesap")
                            Else
                                FIS_ISLE.BILGI.p07_muhkod = XGrid5.X_NULA(K, "bankamkod")
                            End If
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        ' Code 34 credits the cash account, kasamkod or a_gvmal, and is debited
                        ' with a_borcsenet.
                        If ISLEMTURID = 34 Then
                            If XGrid5.X_NULA(K, "kasamkod") = "" Then
                                FIS_ISLE.BILGI.p07_muhkod = NULA(dtK, 0, "a_gvmal")
                            Else
                                FIS_ISLE.BILGI.p07_muhkod = XGrid5.X_NULA(K, "kasamkod")
                            End If
                            If HPS.F_HP_BUL(FIS_ISLE.BILGI.p07_muhkod) Then : FIS_ISLE.BILGI.p06_muhid = HPS.BILGI.a_01_id : Else : FIS_ISLE.BILGI.p06_muhid = 0 : End If
                        End If

                        FIS_ISLE.BILGI.p14_akdv = 0.0#
                        FIS_ISLE.BILGI.p15_aktip = "CEKSENET"
                        FIS_ISLE.BILGI.p16_akid = XGrid5.X_NULN(K, "a_id")
                        ' The credit line gets zero debit and the card's tutar as credit. It takes
                        ' the next sequence number, one after its debit line.
                        FIS_ISLE.BILGI.p09_mborc = 0
                        FIS_ISLE.BILGI.p10_malac = NULD(dt, J, "tutar")
                        FIS_ISLE.BILGI.p01_msay = FIS_ISLE.BILGI.p01_msay + 1
                        FIS_ISLE.FISE_EKLE(ComboBox4.SelectedIndex)

                    End If
                Next

            End If
            ' With the first ComboBox8 entry this runs once for every ticked grid row. The row's
            ' a_tarih is passed as both the start and the end. ACIKLAMA holds the text built for
            ' the last posted line.
            If ComboBox8.SelectedIndex = 0 AndAlso XGrid5.X_NULA(K, "a_sec") = True Then
                ' This runs even when no detail of the row added a line, for example when every
                ' detail had code 19. In that case ACIKLAMA still holds the text from an earlier
                ' row, or is empty when no line has been added yet.
                MUH_MUHASEBELESTIR(XGrid5.X_NULA(K, "a_tarih"), XGrid5.X_NULA(K, "a_tarih"), ACIKLAMA)
            End If
        Next

    End Sub


End Class
