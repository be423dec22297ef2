' Moves open cheque and note cards into a new period by reading old cskart rows and saving each
' one again through CEKSENKART_D. For each card it saves the card, then an entry master and
' detail, and for some statuses a second master and detail that puts the card back into its
' current status. The work runs in two passes that share the DataTable DTT. In the second pass,
' TTT holds each card's highest-id history movement. The id returned by each save feeds the next
' save, so the calls must stay in card, master, detail order.
Imports eyaz.eyazdll4

Partial Public Class A_DEVIR
    Inherits Form

    ''' <summary>
    ''' Re-creates every open cheque and note card in the new period. KartId is a comma-separated id
    ''' list pasted into the SQL as it is; an empty string excludes no card. The first pass covers
    ''' statuses 1 to 3, 8 and 9, which need only the card itself. The second covers statuses 4 to 6, which
    ''' also need the last counterparty or bank from the card's history.
    ''' </summary>
    Sub Yeni_CekSenet_Devir(KartId As String)
        ' Holds the a_durum of the current row and only picks the branch. The status actually
        ' stored on the new card is the literal passed as the last argument of Bordro_Kart_Kaydet.
        Dim YENI_DURUM As Long

        Dim S As String

        ' DTT holds the first pass's cards and is then replaced by the second pass's cards. TTT is
        ' reloaded for every second-pass row and holds at most one history row, because the query
        ' uses TOP 1.
        Dim DTT, TTT As New DataTable

        ' ZKID receives the id of the newly saved card, and a value of 0 stops any master or
        ' detail being written for that row. ZBID and ZDETAYID receive the entry master and detail
        ' ids. FORMNUM and GSTNO receive the ids of the second master and detail written for the
        ' non-entry statuses.
        Dim i, FORMNUM, GSTNO, ZKID, ZDETAYID, ZBID As Long

        ' First pass, limited to cards in statuses 1 to 3, 8 and 9. a_bankaid is read for the issued-cheque
        ' group.
        S = "" : S = "SELECT  a_grpid, a_cid, a_vadetar, a_tanzimtar, a_portno, a_odyeri, a_serino, a_borclu, a_tutar, a_banka, a_sube, a_did, a_dkur, a_durum, a_dtut,a_bankaid"
        ' EFd is prefixed to every cskart, csislem and csbmas table name in this method, but not
        ' to tbl_user_not.
        S = S & " FROM " & EFd & "cskart"
        S = S & " WHERE  "
        ' The clause ends in AND so that the status filter can follow it. For example, KartId
        ' "5,7" gives "WHERE (a_id NOT IN (5,7)) AND (a_durum IN (1,2,3,8,9))". With an empty
        ' KartId, only the status filter remains.
        If KartId <> "" Then
            S = S & " (a_id NOT IN (" & KartId & ")) AND"
        End If
        ' The numeric literals are concatenated into the text "1,2,3,8,9".
        S = S & " (a_durum IN (" & 1 & "," & 2 & "," & 3 & "," & 8 & "," & 9 & "))"
        DTT = SQL_TABLO(EBAG, S, "VERI", False, False, False)

        ' Clears a_tur and a_tid on every tbl_user_not row whose a_tur is 100 or 101, except rows
        ' whose a_tid is in KartId. The same KartId list is pasted in unchanged here, so it must
        ' be valid SQL in both queries.
        S = "UPDATE tbl_user_not SET a_tur = 0, a_tid = 0 WHERE"
        If KartId <> "" Then
            S = S & " a_tid NOT IN (" & KartId & ") AND"
        End If
        S = S & " a_tur IN (100,101)"

        ' Runs before the loop, so the reset happens even when DTT has no rows.
        SQL_KOS(S)

        For i = 0 To DTT.Rows.Count - 1
            ' Shows a counter that starts at one. For the third of 40 rows (i = 2), the suffix
            ' reads "3/40".
            SetText2("Çek/Senet Devir  5/6 :" & i + 1 & "/" & DTT.Rows.Count)
            ' a_grpid decides the card type letter and the group number passed to
            ' Bordro_Kart_Kaydet. Group 1 saves "C" with 1, group 2 saves "S" with 2, group 3
            ' saves "C" with 3, and group 4 saves "S" with 4. Any other group matches no Case and
            ' the row is skipped silently.
            Select Case NULN(DTT, i, "a_grpid")

                Case 1
                    YENI_DURUM = NULN(DTT, i, "a_durum")
                    Select Case YENI_DURUM
                        Case 1
                            ' The counterparty, bank and extra id arguments are passed as 0 here.
                            ' Currency id a_did is read as a Double by NULD and then narrowed with
                            ' CLng.
                            ZKID = CEKSENKART_D.Bordro_Kart_Kaydet("C", 1, NULA(DTT, i, "a_portno"), NULN(DTT, i, "a_cid"), 0, 0, NULA(DTT, i, "a_banka"), NULA(DTT, i, "a_sube"), 0, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULA(DTT, i, "a_borclu"), NULA(DTT, i, "a_odyeri"), NULA(DTT, i, "a_serino"), CLng(NULD(DTT, i, "a_did")), NULD(DTT, i, "a_dkur"), NULD(DTT, i, "a_tutar"), 1)
                            If ZKID <> 0 Then
                                ' Master type 100 is used for group 1 entries. Its detail below
                                ' uses movement code 1 and status 1.
                                ZBID = CEKSENKART_D.Bordro_Master_Kaydet(100, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(DTT, i, "a_cid"), 0, NULD(DTT, i, "a_tutar"))
                                ZDETAYID = CEKSENKART_D.Bordro_Detay_Kaydet(ZBID, ZKID, 1, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 1, "Devir Çek Girişi.")
                            End If

                        Case 8
                            ' A status 8 cheque is saved with status 8. It first gets the ordinary
                            ' entry master 100 and detail with status 1. Then master 108 and a
                            ' detail with code 14 and status 8 are written, so the last detail
                            ' written for the card carries status 8.
                            ZKID = CEKSENKART_D.Bordro_Kart_Kaydet("C", 1, NULA(DTT, i, "a_portno"), NULN(DTT, i, "a_cid"), 0, 0, NULA(DTT, i, "a_banka"), NULA(DTT, i, "a_sube"), 0, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULA(DTT, i, "a_borclu"), NULA(DTT, i, "a_odyeri"), NULA(DTT, i, "a_serino"), CLng(NULD(DTT, i, "a_did")), NULD(DTT, i, "a_dkur"), NULD(DTT, i, "a_tutar"), 8)
                            If ZKID <> 0 Then
                                ZBID = CEKSENKART_D.Bordro_Master_Kaydet(100, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(DTT, i, "a_cid"), 0, NULD(DTT, i, "a_tutar"))
                                ZDETAYID = CEKSENKART_D.Bordro_Detay_Kaydet(ZBID, ZKID, 1, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 1, "Devir Çek Girişi.")

                                FORMNUM = CEKSENKART_D.Bordro_Master_Kaydet(108, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(DTT, i, "a_cid"), 0, NULD(DTT, i, "a_tutar"))
                                GSTNO = CEKSENKART_D.Bordro_Detay_Kaydet(FORMNUM, ZKID, 14, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 8, "Devir Pörtföyde Karşılıksız.")
                            End If

                        Case Else
                            ' Group 1 cards with any status other than 1 or 8 show this warning
                            ' once per row and write nothing. The loop then continues with the
                            ' next row.
                            MKUTU("Hatalı Kod", "T", "Uyarı")
                    End Select

                Case 2

                    YENI_DURUM = NULN(DTT, i, "a_durum")

                    Select Case YENI_DURUM
                        Case 1
                            ' Group 2 cards are saved as type "S" with group 2. Their entry master
                            ' uses type 101 and their detail uses code 2, but the detail status
                            ' stays 1.
                            ZKID = CEKSENKART_D.Bordro_Kart_Kaydet("S", 2, NULA(DTT, i, "a_portno"), NULN(DTT, i, "a_cid"), 0, 0, NULA(DTT, i, "a_banka"), NULA(DTT, i, "a_sube"), 0, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULA(DTT, i, "a_borclu"), NULA(DTT, i, "a_odyeri"), NULA(DTT, i, "a_serino"), CLng(NULD(DTT, i, "a_did")), NULD(DTT, i, "a_dkur"), NULD(DTT, i, "a_tutar"), 1)
                            If ZKID <> 0 Then
                                ZBID = CEKSENKART_D.Bordro_Master_Kaydet(101, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(DTT, i, "a_cid"), 0, NULD(DTT, i, "a_tutar"))
                                ZDETAYID = CEKSENKART_D.Bordro_Detay_Kaydet(ZBID, ZKID, 2, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 1, "Devir Senet Girişi.")
                            End If

                        Case 8
                            ZBID = CEKSENKART_D.Bordro_Master_Kaydet(101, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(DTT, i, "a_cid"), 0, NULD(DTT, i, "a_tutar"))
                            ZDETAYID = CEKSENKART_D.Bordro_Detay_Kaydet(ZBID, ZKID, 2, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 1, "Devir Senet Girişi.")

                            FORMNUM = CEKSENKART_D.Bordro_Master_Kaydet(109, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(DTT, i, "a_cid"), 0, NULD(DTT, i, "a_tutar"))
                            GSTNO = CEKSENKART_D.Bordro_Detay_Kaydet(FORMNUM, ZKID, 24, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 9, "Devir Senet Protesto.")

                        Case 9
                            ' A status 9 note follows the same two-step pattern as a status 8
                            ' cheque. It gets the entry 101/2 with status 1, then master 109 and a
                            ' detail with code 24 and status 9.
                            ZKID = CEKSENKART_D.Bordro_Kart_Kaydet("S", 2, NULA(DTT, i, "a_portno"), NULN(DTT, i, "a_cid"), 0, 0, NULA(DTT, i, "a_banka"), NULA(DTT, i, "a_sube"), 0, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULA(DTT, i, "a_borclu"), NULA(DTT, i, "a_odyeri"), NULA(DTT, i, "a_serino"), CLng(NULD(DTT, i, "a_did")), NULD(DTT, i, "a_dkur"), NULD(DTT, i, "a_tutar"), 9)
                            If ZKID <> 0 Then
                                ZBID = CEKSENKART_D.Bordro_Master_Kaydet(101, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(DTT, i, "a_cid"), 0, NULD(DTT, i, "a_tutar"))
                                ZDETAYID = CEKSENKART_D.Bordro_Detay_Kaydet(ZBID, ZKID, 2, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 1, "Devir Senet Girişi.")

                                FORMNUM = CEKSENKART_D.Bordro_Master_Kaydet(109, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(DTT, i, "a_cid"), 0, NULD(DTT, i, "a_tutar"))
                                GSTNO = CEKSENKART_D.Bordro_Detay_Kaydet(FORMNUM, ZKID, 24, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 9, "Devir Senet Protesto.")
                            End If

                        Case Else
                            ' Group 2 statuses 2 and 3 reach this warning, because only 1, 8 and 9
                            ' have branches.
                            MKUTU("Hatalı Kod", "T", "Uyarı")
                    End Select

                Case 3
                    YENI_DURUM = NULN(DTT, i, "a_durum")


                    Select Case YENI_DURUM
                        ' The only group 3 status handled is 2, and the card is saved with status
                        ' 2 rather than 1. a_bankaid goes into both the card's sixth argument and
                        ' the master's fifth argument, which is the only first-pass branch that
                        ' fills either one.
                        Case 2

                            ZKID = CEKSENKART_D.Bordro_Kart_Kaydet("C", 3, NULA(DTT, i, "a_portno"), NULN(DTT, i, "a_cid"), 0, NULN(DTT, i, "a_bankaid"), NULA(DTT, i, "a_banka"), NULA(DTT, i, "a_sube"), 0, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULA(DTT, i, "a_borclu"), NULA(DTT, i, "a_odyeri"), NULA(DTT, i, "a_serino"), CLng(NULD(DTT, i, "a_did")), NULD(DTT, i, "a_dkur"), NULD(DTT, i, "a_tutar"), 2)
                            If ZKID <> 0 Then
                                ' Master type 102 with detail code 3 records this group's entry,
                                ' and that detail is written directly with status 2.
                                ZBID = CEKSENKART_D.Bordro_Master_Kaydet(102, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(DTT, i, "a_cid"), NULN(DTT, i, "a_bankaid"), NULD(DTT, i, "a_tutar"))
                                ZDETAYID = CEKSENKART_D.Bordro_Detay_Kaydet(ZBID, ZKID, 3, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 2, "Devir Çek Çıkışımız.")
                            End If

                        Case Else
                            MKUTU("Hatalı Kod", "T", "Uyarı")
                    End Select

                Case 4

                    YENI_DURUM = NULN(DTT, i, "a_durum")
                    Select Case YENI_DURUM

                        Case 3
                            ' Group 4 is handled only for status 3. The card is saved with status
                            ' 3, and it gets master type 103 and a detail with code 4 and status
                            ' 3.
                            ZKID = CEKSENKART_D.Bordro_Kart_Kaydet("S", 4, NULA(DTT, i, "a_portno"), NULN(DTT, i, "a_cid"), 0, 0, NULA(DTT, i, "a_banka"), NULA(DTT, i, "a_sube"), 0, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULA(DTT, i, "a_borclu"), NULA(DTT, i, "a_odyeri"), NULA(DTT, i, "a_serino"), CLng(NULD(DTT, i, "a_did")), NULD(DTT, i, "a_dkur"), NULD(DTT, i, "a_tutar"), 3)
                            If ZKID <> 0 Then
                                ZBID = CEKSENKART_D.Bordro_Master_Kaydet(103, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(DTT, i, "a_cid"), 0, NULD(DTT, i, "a_tutar"))
                                ZDETAYID = CEKSENKART_D.Bordro_Detay_Kaydet(ZBID, ZKID, 4, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 3, "Devir Senet Çıkışı.")
                            End If

                        Case Else
                            ' Group 4 cards in status 1, 2, 8 or 9 end up here.
                            MKUTU("Hatalı Kod", "T", "Uyarı")
                    End Select

            End Select
        Next

        ' a_id is selected here, unlike in the first pass, because each row's id drives the
        ' history lookup below. a_bankaid is not read in this pass.
        S = "" : S = "SELECT  a_id, a_grpid, a_cid, a_vadetar, a_tanzimtar, a_portno, a_odyeri, a_serino, a_borclu, a_tutar, a_banka, a_sube, a_did, a_dkur, a_durum, a_dtut"
        S = S & " FROM " & EFd & "cskart"
        S = S & " WHERE "
        If KartId <> "" Then
            S = S & " (a_id NOT IN (" & KartId & ")) AND"
        End If
        ' Because of this filter, every group 1 and group 2 row meets a status branch below. That
        ' is why those inner Selects can omit a Case Else.
        S = S & " (a_durum IN (" & 4 & "," & 5 & "," & 6 & "))"
        ' Reassigning DTT drops the first pass's rows. Any row count or value needed from the
        ' first pass has to be used before this point.
        DTT = SQL_TABLO(EBAG, S, "VERI", False, False, False)

        For i = 0 To DTT.Rows.Count - 1
            SetText2("Çek/Senet Devir  6/6 :" & i + 1 & "/" & DTT.Rows.Count)

            ' Fetches the a_cid and a_bid of the master behind the card's highest-id csislem
            ' movement. The join goes from csislem.a_masid to csbmas.a_id, with a descending sort
            ' and TOP 1. This query runs once per row.
            S = "" : S = "SELECT  TOP 1 " & EFd & "csbmas.a_cid, " & EFd & "csbmas.a_bid"
            S = S & " FROM  " & EFd & "csislem INNER JOIN"
            S = S & " " & EFd & "csbmas ON " & EFd & "csislem.a_masid = " & EFd & "csbmas.a_id"
            S = S & " WHERE(" & EFd & "csislem.a_kartid = " & NULN(DTT, i, "a_id") & ")"
            S = S & " ORDER BY " & EFd & "csislem.a_id DESC"
            TTT = SQL_TABLO(EBAG, S, "VERI", False, False, False)

            ' In this pass only groups 1 and 2 are saved. Groups 3 and 4 show a warning below, and
            ' other groups are skipped.
            Select Case NULN(DTT, i, "a_grpid")

                Case 1
                    YENI_DURUM = NULN(DTT, i, "a_durum")

                    Select Case YENI_DURUM
                        Case 4
                            ' For status 4, the history counterparty from TTT goes into the card's
                            ' fifth argument. The entry master 100 still uses the card's own
                            ' a_cid.
                            ZKID = CEKSENKART_D.Bordro_Kart_Kaydet("C", 1, NULA(DTT, i, "a_portno"), NULN(DTT, i, "a_cid"), NULN(TTT, 0, "a_cid"), 0, NULA(DTT, i, "a_banka"), NULA(DTT, i, "a_sube"), 0, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULA(DTT, i, "a_borclu"), NULA(DTT, i, "a_odyeri"), NULA(DTT, i, "a_serino"), CLng(NULD(DTT, i, "a_did")), NULD(DTT, i, "a_dkur"), NULD(DTT, i, "a_tutar"), 4)
                            If ZKID <> 0 Then
                                ZBID = CEKSENKART_D.Bordro_Master_Kaydet(100, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(DTT, i, "a_cid"), 0, NULD(DTT, i, "a_tutar"))
                                ZDETAYID = CEKSENKART_D.Bordro_Detay_Kaydet(ZBID, ZKID, 1, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 1, "Devir Çek Girişi.")

                                ' The second master 108 is written for TTT's a_cid rather than the
                                ' card's a_cid. Its detail with code 5 and status 4 then carries
                                ' the card to that counterparty.
                                FORMNUM = CEKSENKART_D.Bordro_Master_Kaydet(108, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(TTT, 0, "a_cid"), 0, NULD(DTT, i, "a_tutar"))
                                GSTNO = CEKSENKART_D.Bordro_Detay_Kaydet(FORMNUM, ZKID, 5, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 4, "Devir Çek Ciro.")

                            End If

                        Case 5
                            ZKID = CEKSENKART_D.Bordro_Kart_Kaydet("C", 1, NULA(DTT, i, "a_portno"), NULN(DTT, i, "a_cid"), 0, 0, NULA(DTT, i, "a_banka"), NULA(DTT, i, "a_sube"), 0, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULA(DTT, i, "a_borclu"), NULA(DTT, i, "a_odyeri"), NULA(DTT, i, "a_serino"), CLng(NULD(DTT, i, "a_did")), NULD(DTT, i, "a_dkur"), NULD(DTT, i, "a_tutar"), 5)
                            If ZKID <> 0 Then
                                ZBID = CEKSENKART_D.Bordro_Master_Kaydet(100, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(DTT, i, "a_cid"), 0, NULD(DTT, i, "a_tutar"))
                                ZDETAYID = CEKSENKART_D.Bordro_Detay_Kaydet(ZBID, ZKID, 1, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 1, "Devir Çek Girişi.")

                                ' For status 5, master 104 keeps the card's own a_cid and takes
                                ' the bank a_bid from TTT. Its detail uses code 7 and status 5.
                                FORMNUM = CEKSENKART_D.Bordro_Master_Kaydet(104, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(DTT, i, "a_cid"), NULN(TTT, 0, "a_bid"), NULD(DTT, i, "a_tutar"))
                                GSTNO = CEKSENKART_D.Bordro_Detay_Kaydet(FORMNUM, ZKID, 7, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 5, "Devir Tahsile Verildi.")
                            End If

                        Case 6
                            ZKID = CEKSENKART_D.Bordro_Kart_Kaydet("C", 1, NULA(DTT, i, "a_portno"), NULN(DTT, i, "a_cid"), 0, 0, NULA(DTT, i, "a_banka"), NULA(DTT, i, "a_sube"), 0, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULA(DTT, i, "a_borclu"), NULA(DTT, i, "a_odyeri"), NULA(DTT, i, "a_serino"), CLng(NULD(DTT, i, "a_did")), NULD(DTT, i, "a_dkur"), NULD(DTT, i, "a_tutar"), 6)
                            If ZKID <> 0 Then
                                ZBID = CEKSENKART_D.Bordro_Master_Kaydet(100, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(DTT, i, "a_cid"), 0, NULD(DTT, i, "a_tutar"))
                                ZDETAYID = CEKSENKART_D.Bordro_Detay_Kaydet(ZBID, ZKID, 1, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 1, "Devir Çek Girişi.")

                                ' Status 6 follows the same pattern with master type 106 and
                                ' detail code 9. Only the codes differ from the status 5 branch.
                                FORMNUM = CEKSENKART_D.Bordro_Master_Kaydet(106, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(DTT, i, "a_cid"), NULN(TTT, 0, "a_bid"), NULD(DTT, i, "a_tutar"))
                                GSTNO = CEKSENKART_D.Bordro_Detay_Kaydet(FORMNUM, ZKID, 9, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 6, "Devir Teminata Verildi.")
                            End If

                    End Select

                Case 2
                    YENI_DURUM = NULN(DTT, i, "a_durum")

                    Select Case YENI_DURUM
                        Case 4
                            ' This mirrors the group 1 status 4 branch for notes. TTT's a_cid goes
                            ' on the card and on master 109, and the detail uses code 6 and status
                            ' 4.
                            ZKID = CEKSENKART_D.Bordro_Kart_Kaydet("S", 2, NULA(DTT, i, "a_portno"), NULN(DTT, i, "a_cid"), NULN(TTT, 0, "a_cid"), 0, NULA(DTT, i, "a_banka"), NULA(DTT, i, "a_sube"), 0, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULA(DTT, i, "a_borclu"), NULA(DTT, i, "a_odyeri"), NULA(DTT, i, "a_serino"), CLng(NULD(DTT, i, "a_did")), NULD(DTT, i, "a_dkur"), NULD(DTT, i, "a_tutar"), 4)
                            If ZKID <> 0 Then
                                ZBID = CEKSENKART_D.Bordro_Master_Kaydet(101, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(DTT, i, "a_cid"), 0, NULD(DTT, i, "a_tutar"))
                                ZDETAYID = CEKSENKART_D.Bordro_Detay_Kaydet(ZBID, ZKID, 2, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 1, "Devir Senet Girişi.")

                                FORMNUM = CEKSENKART_D.Bordro_Master_Kaydet(109, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(TTT, 0, "a_cid"), 0, NULD(DTT, i, "a_tutar"))
                                GSTNO = CEKSENKART_D.Bordro_Detay_Kaydet(FORMNUM, ZKID, 6, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 4, "Devir Senet Cirosu.")

                            End If

                        Case 5
                            ZKID = CEKSENKART_D.Bordro_Kart_Kaydet("S", 2, NULA(DTT, i, "a_portno"), NULN(DTT, i, "a_cid"), 0, 0, NULA(DTT, i, "a_banka"), NULA(DTT, i, "a_sube"), 0, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULA(DTT, i, "a_borclu"), NULA(DTT, i, "a_odyeri"), NULA(DTT, i, "a_serino"), CLng(NULD(DTT, i, "a_did")), NULD(DTT, i, "a_dkur"), NULD(DTT, i, "a_tutar"), 5)
                            If ZKID <> 0 Then
                                ZBID = CEKSENKART_D.Bordro_Master_Kaydet(101, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(DTT, i, "a_cid"), 0, NULD(DTT, i, "a_tutar"))
                                ZDETAYID = CEKSENKART_D.Bordro_Detay_Kaydet(ZBID, ZKID, 2, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 1, "Devir Senet Girişi.")

                                ' Master type 105 takes TTT's a_bid, and its detail uses code 8
                                ' and status 5. Together they pair with the 101/2 entry written
                                ' just above.
                                FORMNUM = CEKSENKART_D.Bordro_Master_Kaydet(105, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(DTT, i, "a_cid"), NULN(TTT, 0, "a_bid"), NULD(DTT, i, "a_tutar"))
                                GSTNO = CEKSENKART_D.Bordro_Detay_Kaydet(FORMNUM, ZKID, 8, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 5, "Devir Senet Tahsile Veridi.")

                            End If

                        Case 6
                            ZKID = CEKSENKART_D.Bordro_Kart_Kaydet("S", 2, NULA(DTT, i, "a_portno"), NULN(DTT, i, "a_cid"), 0, 0, NULA(DTT, i, "a_banka"), NULA(DTT, i, "a_sube"), 0, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULA(DTT, i, "a_borclu"), NULA(DTT, i, "a_odyeri"), NULA(DTT, i, "a_serino"), CLng(NULD(DTT, i, "a_did")), NULD(DTT, i, "a_dkur"), NULD(DTT, i, "a_tutar"), 6)
                            If ZKID <> 0 Then
                                ZBID = CEKSENKART_D.Bordro_Master_Kaydet(101, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(DTT, i, "a_cid"), 0, NULD(DTT, i, "a_tutar"))
                                ZDETAYID = CEKSENKART_D.Bordro_Detay_Kaydet(ZBID, ZKID, 2, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 1, "Devir Senet Girişi.")

                                ' Master type 107 takes TTT's a_bid, and its detail uses code 10
                                ' and status 6.
                                FORMNUM = CEKSENKART_D.Bordro_Master_Kaydet(107, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), NULN(DTT, i, "a_cid"), NULN(TTT, 0, "a_bid"), NULD(DTT, i, "a_tutar"))
                                GSTNO = CEKSENKART_D.Bordro_Detay_Kaydet(FORMNUM, ZKID, 10, NULA(DTT, i, "a_vadetar"), NULA(DTT, i, "a_tanzimtar"), 6, "Devir Senet Teminata Veridi.")

                            End If
                    End Select

                Case 3
                    ' Group 3 and group 4 cards in statuses 4 to 6 only raise this warning, one
                    ' message per row, and nothing is saved for them.
                    MKUTU("Hatalı Kod", "T", "Uyarı")
                Case 4
                    MKUTU("Hatalı Kod", "T", "Uyarı")
            End Select
        Next

    End Sub

End Class
