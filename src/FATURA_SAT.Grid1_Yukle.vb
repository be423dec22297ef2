' Builds the line-item grid of the invoice form and declares four keyboard and focus handlers.
' Grid1_Yukle runs in one pass: two lookup queries, then 62 calls to XGrid1.X_Kolon_Ekle in index
' order, then XGrid1.X_Tasarim_Yukle, a few GridView1 options and Filtre_Kapat. Four KUL settings
' (PRM_EHa_ffiyat, PRM_EHa_fkdv, PRM_EHa_fisk and PRM_EHa_degdepo), each compared with XL_Hayir,
' choose between two argument sets for some columns. The only shared state it touches is XGrid1
' and those settings, and it returns nothing. EYAZ_KeyPress, EYAZ_KeyDown, EYAZ_GotFocus and
' EYAZ_LostFocus take a name string plus the usual sender and event arguments, and all four have
' empty bodies.
Imports eyaz.eyazdll4
Imports System.Data.SqlClient
Imports System.Windows.Forms.ComboBox
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Drawing
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraSplashScreen
Partial Public Class FATURA_SAT

    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


    ''' <summary>
    ''' Builds every column of the line-item grid, then applies the grid-wide view settings. The
    ''' warehouse and currency lists are read first because the two combo columns (45 and 50) are
    ''' given those tables when they are added. Column indices run from 0 to 61 with no gaps. Where
    ''' a setting chooses between two calls, both branches use the same index, caption and field
    ''' name, so the column set is the same either way and only the column kind and one flag change.
    ''' </summary>
    Public Sub Grid1_Yukle()

        ' Holds the warehouse lookup rows. The New table is replaced by the SQL_TABLO result
        ' below, and that result is passed straight into the warehouse combo column at index 45.
        Dim db_Ambar As New DataTable
        ' Holds the currency lookup rows. Like db_Ambar, the empty table is replaced by the query
        ' result, and that result is what the currency combo at index 50 receives.
        Dim db_Doviz As New DataTable

        ' One query string is reused for both lookups. Each query starts with "=" and not "&=", so
        ' no text from the warehouse query is carried into the currency query.
        Dim TSQLs As String = ""

        ' The alias renames a_adi to a_ambar_adi, which is the field name of the warehouse combo
        ' column (45). Renaming one side without the other breaks the match between the lookup
        ' table and the column.
        TSQLs = "SELECT a_id, a_adi as a_ambar_adi"
        ' The warehouse table name is the KUL.tfrm prefix followed by "ambar", so each prefix
        ' reads its own warehouse table. The currency query below uses a fixed table name with no
        ' prefix.
        TSQLs &= " FROM " & KUL.tfrm & "ambar"

        ' The query has no WHERE clause, so every warehouse row is returned. Each row has an a_id
        ' column alongside the a_ambar_adi display column. It is called with the same "T" and
        ' three False arguments that EVRAK_EKLE uses for its own reads.
        db_Ambar = SQL_TABLO(TSQLs, "T", False, False, False)

        ' The alias sdovadi is the field name of the currency combo column (50). Keep the two
        ' names identical.
        TSQLs = "SELECT a_id, a_kod as sdovadi"
        ' As with the warehouse query, there is no WHERE clause, so the currency combo receives
        ' every row of tbl_doviz, each with its a_id next to sdovadi.
        TSQLs &= " FROM tbl_doviz"

        ' The table returned here is held until column 50 is added. Nothing else in this method
        ' reads db_Doviz.
        db_Doviz = SQL_TABLO(TSQLs, "T", False, False, False)

        ' This one Font object is passed to every column below, so all headers share the same
        ' instance.
        Dim FHd As New Font("Arial", 8, FontStyle.Bold)

        ' Column 0 has a blank caption and a width of 5, and sits in front of the row number.
        XGrid1.X_Kolon_Ekle(
                            "T",
                            0,
                            " ",
                            "bos",
                            5,
                            5,
                            "0",
                            "",
                            4,
                            False,
                            True,
                            Color.WhiteSmoke,
                            Color.Blue,
                            DataGridViewColumnSortMode.NotSortable,
                            FHd
                            )

        ' Row number column. It is added as "T" with True in the tenth argument and False in the
        ' eleventh. Column 0 just before it has the reverse pair, False then True, even though
        ' both are "T".
        XGrid1.X_Kolon_Ekle(
                            "T",
                            1,
                            "Sıra",
                            "sira",
                            20,
                            5,
                            "0",
                            "",
                            4,
                            True,
                            False,
                            Color.WhiteSmoke,
                            Color.Blue,
                            DataGridViewColumnSortMode.NotSortable,
                            FHd
                            )

        ' This is a separate column from sira at index 1. It is added with the "HM" kind and False
        ' in the tenth argument, where sira uses "T" and True.
        XGrid1.X_Kolon_Ekle(
                           "HM",
                           2,
                           "Sıra No",
                           "sirano",
                           20,
                           5,
                           "0",
                           "",
                           4,
                           False,
                           True,
                           Color.WhiteSmoke,
                           Color.Blue,
                           DataGridViewColumnSortMode.NotSortable,
                           FHd
                           )

        ' Stock id column. True in the tenth argument with False in the eleventh is the pair that
        ' only 1, 3, 18, 19, 23, 24, 30, 32, 43, 44 and 54 to 61 use. Every other column passes
        ' True as the eleventh argument.
        XGrid1.X_Kolon_Ekle(
                            "T",
                            3,
                            "Stok_Id",
                            "sid",
                            20,
                            5,
                            "0",
                            "",
                            4,
                            True,
                            False,
                            Color.WhiteSmoke,
                            Color.Blue,
                            DataGridViewColumnSortMode.NotSortable,
                            FHd
                            )

        ' This is the only column added with the "BT" kind.
        XGrid1.X_Kolon_Ekle(
                            "BT",
                            4,
                            "Stok Kodu",
                            "skod",
                            70,
                            20,
                            "",
                            "",
                            0,
                            False,
                            True,
                            Color.WhiteSmoke,
                            Color.Blue,
                            DataGridViewColumnSortMode.NotSortable,
                            FHd
                            )

        ' Stock name. Text columns like this one pass an empty string in the seventh argument and
        ' 0 in the ninth. Every numeric column that passes "0" in the seventh argument passes 4 in
        ' the ninth.
        XGrid1.X_Kolon_Ekle(
                            "T",
                            5,
                            "Stok Adı",
                            "sadi",
                            150,
                            200,
                            "",
                            "",
                            0,
                            True,
                            True,
                            Color.WhiteSmoke,
                            Color.Blue,
                            DataGridViewColumnSortMode.NotSortable,
                            FHd
                            )

        ' Quantity in the chosen unit. It is one of the "HM" columns not tied to any setting: 2,
        ' 6, 22, 28, 29, 41, 47 and 52 are always added this way. For 6, 22, 28, 29, 41, 47 and 52
        ' the tenth argument is False and the eleventh True.
        XGrid1.X_Kolon_Ekle(
                           "HM",
                           6,
                           "İ.Miktar",
                           "sbrmmik",
                           50,
                           10,
                           "0",
                           "",
                           4,
                           False,
                           True,
                           Color.WhiteSmoke,
                           Color.Blue,
                           DataGridViewColumnSortMode.NotSortable,
                           FHd
                           )

        ' Unit name for the quantity at index 6. It is "T" with True in both boolean arguments,
        ' and it uses the text-style empty string and 0.
        XGrid1.X_Kolon_Ekle(
                           "T",
                           7,
                           "İ.Birim",
                           "sabirim",
                           80,
                           20,
                           "",
                           "",
                           0,
                           True,
                           True,
                           Color.WhiteSmoke,
                           Color.Blue,
                           DataGridViewColumnSortMode.NotSortable,
                           FHd
                           )

        ' Price column 8. When the price setting equals XL_Hayir, the column is added as "T" with
        ' True in the tenth argument. Any other value gives "HM" with False. Index, caption, field
        ' and format are the same in both branches.
        If KUL.PRM_EHa_ffiyat = XL_Hayir Then

            ' With "##,##0.#0######" a 0 sits before the decimal point, and up to eight decimals
            ' are kept. For example, 0.4 shows as 0.40, 12.5 as 12.50 and 1.23456789 unchanged.
            ' The amount format elsewhere shows 0.4 as .40.
            XGrid1.X_Kolon_Ekle(
                              "T",
                              8,
                              "İ.Br.Fiyat",
                              "sbrmfiy",
                              100,
                              10,
                              "0",
                              "##,##0.#0######",
                              4,
                              True,
                              True,
                              Color.WhiteSmoke,
                              Color.Blue,
                              DataGridViewColumnSortMode.NotSortable,
                              FHd
                              )

        Else

            ' Only the kind string and the tenth argument differ from the branch above. The
            ' eleventh argument stays True and the fifth stays 100, so layout is the same
            ' whichever way the setting goes.
            XGrid1.X_Kolon_Ekle(
                             "HM",
                             8,
                             "İ.Br.Fiyat",
                             "sbrmfiy",
                             100,
                             10,
                             "0",
                             "##,##0.#0######",
                             4,
                             False,
                             True,
                             Color.WhiteSmoke,
                             Color.Blue,
                             DataGridViewColumnSortMode.NotSortable,
                             FHd
                             )

        End If

        ' VAT rate column 9 uses the same pattern: "T" with True when the setting equals XL_Hayir,
        ' otherwise "HM" with False.
        If KUL.PRM_EHa_fkdv = XL_Hayir Then

            ' VAT rate column. The format argument is empty here, unlike the price column at index
            ' 8, so no number pattern is passed for skdvo.
            XGrid1.X_Kolon_Ekle(
                              "T",
                              9,
                              "Kdv",
                              "skdvo",
                              50,
                              10,
                              "0",
                              "",
                              4,
                              True,
                              True,
                              Color.WhiteSmoke,
                              Color.Blue,
                              DataGridViewColumnSortMode.NotSortable,
                              FHd
                              )

        Else

            ' The "HM" variant of the VAT rate column, with the same index, field, width arguments
            ' and empty format as the "T" branch above.
            XGrid1.X_Kolon_Ekle(
                              "HM",
                              9,
                              "Kdv",
                              "skdvo",
                              50,
                              10,
                              "0",
                              "",
                              4,
                              False,
                              True,
                              Color.WhiteSmoke,
                              Color.Blue,
                              DataGridViewColumnSortMode.NotSortable,
                              FHd
                              )

        End If

        ' One setting controls all six discount columns, 10 through 15, together. İsk and İsk1 to
        ' İsk5 always switch as a group, never one at a time.
        If KUL.PRM_EHa_fisk = XL_Hayir Then

            ' Base discount percentage. In both branches the field for index i is sisko followed
            ' by i minus 10, except index 10 itself, which is plain sisko. For example, 13 gives
            ' sisko3.
            XGrid1.X_Kolon_Ekle(
                               "T",
                               10,
                               "İsk",
                               "sisko",
                               50,
                               10,
                               "0",
                               "",
                               4,
                               True,
                               True,
                               Color.WhiteSmoke,
                               Color.Blue,
                               DataGridViewColumnSortMode.NotSortable,
                               FHd
                               )

            ' First of the five numbered discount fields. In this branch each of 10 to 15 passes
            ' the same numbers, format and colours, so only caption and field tell them apart.
            XGrid1.X_Kolon_Ekle(
                       "T",
                       11,
                       "İsk1",
                       "sisko1",
                       50,
                       10,
                       "0",
                       "",
                       4,
                       True,
                       True,
                       Color.WhiteSmoke,
                       Color.Blue,
                       DataGridViewColumnSortMode.NotSortable,
                       FHd
                       )

            ' Index 12 maps to sisko2 and the caption İsk2, following the i minus 10 rule.
            XGrid1.X_Kolon_Ekle(
                     "T",
                     12,
                     "İsk2",
                     "sisko2",
                     50,
                     10,
                     "0",
                     "",
                     4,
                     True,
                     True,
                     Color.WhiteSmoke,
                     Color.Blue,
                     DataGridViewColumnSortMode.NotSortable,
                     FHd
                     )

            ' Index 13 maps to sisko3 and the caption İsk3.
            XGrid1.X_Kolon_Ekle(
                  "T",
                  13,
                  "İsk3",
                  "sisko3",
                  50,
                  10,
                  "0",
                  "",
                  4,
                  True,
                  True,
                  Color.WhiteSmoke,
                  Color.Blue,
                  DataGridViewColumnSortMode.NotSortable,
                  FHd
                  )

            ' Index 14 maps to sisko4 and the caption İsk4.
            XGrid1.X_Kolon_Ekle(
                  "T",
                  14,
                  "İsk4",
                  "sisko4",
                  50,
                  10,
                  "0",
                  "",
                  4,
                  True,
                  True,
                  Color.WhiteSmoke,
                  Color.Blue,
                  DataGridViewColumnSortMode.NotSortable,
                  FHd
                  )

            ' Index 15 maps to sisko5, the last of the six discount columns switched by
            ' PRM_EHa_fisk. The next column, 16, is not affected by that setting.
            XGrid1.X_Kolon_Ekle(
                  "T",
                  15,
                  "İsk5",
                  "sisko5",
                  50,
                  10,
                  "0",
                  "",
                  4,
                  True,
                  True,
                  Color.WhiteSmoke,
                  Color.Blue,
                  DataGridViewColumnSortMode.NotSortable,
                  FHd
                  )


        Else

            ' Same indices 10 to 15 and the same fields as above, added as "HM" with False in the
            ' tenth argument.
            XGrid1.X_Kolon_Ekle(
                             "HM",
                             10,
                             "İsk",
                             "sisko",
                             50,
                             10,
                             "0",
                             "",
                             4,
                             False,
                             True,
                             Color.WhiteSmoke,
                             Color.Blue,
                             DataGridViewColumnSortMode.NotSortable,
                             FHd
                             )

            ' "HM" variant of İsk1 (sisko1). Every argument matches the "T" branch apart from the
            ' kind string and the tenth argument.
            XGrid1.X_Kolon_Ekle(
                   "HM",
                   11,
                   "İsk1",
                   "sisko1",
                   50,
                   10,
                   "0",
                   "",
                   4,
                   False,
                   True,
                   Color.WhiteSmoke,
                   Color.Blue,
                   DataGridViewColumnSortMode.NotSortable,
                   FHd
                   )

            ' "HM" variant of İsk2 (sisko2), same numbers and colours as in the other branch.
            XGrid1.X_Kolon_Ekle(
                 "HM",
                 12,
                 "İsk2",
                 "sisko2",
                 50,
                 10,
                 "0",
                 "",
                 4,
                 False,
                 True,
                 Color.WhiteSmoke,
                 Color.Blue,
                 DataGridViewColumnSortMode.NotSortable,
                 FHd
                 )

            ' "HM" variant of İsk3 (sisko3).
            XGrid1.X_Kolon_Ekle(
                "HM",
                13,
                "İsk3",
                "sisko3",
                50,
                10,
                "0",
                "",
                4,
                False,
                True,
                Color.WhiteSmoke,
                Color.Blue,
                DataGridViewColumnSortMode.NotSortable,
                FHd
                )

            ' "HM" variant of İsk4 (sisko4).
            XGrid1.X_Kolon_Ekle(
                   "HM",
                   14,
                   "İsk4",
                   "sisko4",
                   50,
                   10,
                   "0",
                   "",
                   4,
                   False,
                   True,
                   Color.WhiteSmoke,
                   Color.Blue,
                   DataGridViewColumnSortMode.NotSortable,
                   FHd
                   )

            ' "HM" variant of İsk5 (sisko5). It closes the group, so both branches end with index
            ' 15 added and the next call adds index 16.
            XGrid1.X_Kolon_Ekle(
                   "HM",
                   15,
                   "İsk5",
                   "sisko5",
                   50,
                   10,
                   "0",
                   "",
                   4,
                   False,
                   True,
                   Color.WhiteSmoke,
                   Color.Blue,
                   DataGridViewColumnSortMode.NotSortable,
                   FHd
                   )


        End If

        ' The "##,###.#0" format used for amounts has no integer 0 placeholder. For example,
        ' 1234.567 is shown as 1,234.57 and 0.4 as .40.
        XGrid1.X_Kolon_Ekle(
                            "T",
                            16,
                            "Tutar",
                            "stutar",
                            150,
                            10,
                            "0",
                            "##,###.#0",
                            4,
                            True,
                            True,
                            Color.Turquoise,
                            Color.Blue,
                            DataGridViewColumnSortMode.NotSortable,
                            FHd
                            )

        ' This column is the only one drawn with a red background and white text.
        XGrid1.X_Kolon_Ekle(
                          "T",
                          17,
                          "S",
                          "S",
                          40,
                          40,
                          "",
                          "",
                          0,
                          True,
                          True,
                          Color.Red,
                          Color.White,
                          DataGridViewColumnSortMode.NotSortable,
                          FHd
                          )

        ' The caption's trailing underscore separates this column (field sisktut) from "İskonto
        ' Tutarı" at index 26 (field tut_isk). These are two columns bound to different fields.
        XGrid1.X_Kolon_Ekle(
                            "T",
                            18,
                            "İskonto Tutarı_",
                            "sisktut",
                            150,
                            10,
                            "0",
                            "##,###.#0",
                            4,
                            True,
                            False,
                            Color.Turquoise,
                            Color.Blue,
                            DataGridViewColumnSortMode.NotSortable,
                            FHd
                            )

        ' The trailing underscore separates this column (field skdvtut) from "Kdv Tutarı" at index
        ' 25 (field tut_kdv).
        XGrid1.X_Kolon_Ekle(
                            "T",
                            19,
                            "Kdv Tutarı_",
                            "skdvtut",
                            150,
                            10,
                            "0",
                            "##,###.#0",
                            4,
                            True,
                            False,
                            Color.Turquoise,
                            Color.Blue,
                            DataGridViewColumnSortMode.NotSortable,
                            FHd
                            )

        ' Currency id, amount and rate sit at 20 to 22. The currency name combo is added much
        ' later, at index 50.
        XGrid1.X_Kolon_Ekle(
                           "T",
                           20,
                           "Döviz Id",
                           "sdovtur",
                           50,
                           10,
                           "0",
                           "",
                           4,
                           True,
                           True,
                           Color.Turquoise,
                           Color.Blue,
                           DataGridViewColumnSortMode.NotSortable,
                           FHd
                           )

        ' Currency amount. Unlike the local amount columns 16, 18, 19 and 25 to 27, it has no
        ' "##,###.#0" format, so no two-decimal pattern is passed for sdovtut.
        XGrid1.X_Kolon_Ekle(
                           "T",
                           21,
                           "Döviz Tutarı",
                           "sdovtut",
                           50,
                           10,
                           "0",
                           "",
                           4,
                           True,
                           True,
                           Color.Turquoise,
                           Color.Blue,
                           DataGridViewColumnSortMode.NotSortable,
                           FHd
                           )


        ' Exchange rate. It is the only one of the currency columns 20 to 22 added as "HM" with a
        ' WhiteSmoke background. The other two are "T" and turquoise.
        XGrid1.X_Kolon_Ekle(
                           "HM",
                           22,
                           "Döviz Kuru",
                           "sdovkur",
                           50,
                           10,
                           "0",
                           "",
                           4,
                           False,
                           True,
                           Color.WhiteSmoke,
                           Color.Blue,
                           DataGridViewColumnSortMode.NotSortable,
                           FHd
                           )

        ' Delivery note type. Its 20 and 5 numeric arguments and True/False boolean pair match the
        ' id-style columns such as sid at index 3 and per_id at index 32.
        XGrid1.X_Kolon_Ekle(
                           "T",
                           23,
                           "İrsaliye Türü",
                           "itur",
                           20,
                           5,
                           "0",
                           "",
                           4,
                           True,
                           False,
                           Color.WhiteSmoke,
                           Color.Blue,
                           DataGridViewColumnSortMode.NotSortable,
                           FHd
                           )


        ' Delivery note number. It is added with the same arguments as itur just above, apart from
        ' caption and field.
        XGrid1.X_Kolon_Ekle(
                           "T",
                           24,
                           "İrsaliye Nosu",
                           "ino",
                           20,
                           5,
                           "0",
                           "",
                           4,
                           True,
                           False,
                           Color.WhiteSmoke,
                           Color.Blue,
                           DataGridViewColumnSortMode.NotSortable,
                           FHd
                           )

        ' Indices 25 to 27 hold the row's VAT, discount and row total amounts, all using the
        ' two-decimal amount format.
        XGrid1.X_Kolon_Ekle(
                           "T",
                           25,
                           "Kdv Tutarı",
                           "tut_kdv",
                           140,
                           10,
                           "0",
                           "##,###.#0",
                           4,
                           True,
                           True,
                           Color.Turquoise,
                           Color.Blue,
                           DataGridViewColumnSortMode.NotSortable,
                           FHd
                           )

        ' Row discount amount. Its fifth argument is 140, where its underscore twin sisktut at
        ' index 18 uses 150.
        XGrid1.X_Kolon_Ekle(
                           "T",
                           26,
                           "İskonto Tutarı",
                           "tut_isk",
                           140,
                           10,
                           "0",
                           "##,###.#0",
                           4,
                           True,
                           True,
                           Color.Turquoise,
                           Color.Blue,
                           DataGridViewColumnSortMode.NotSortable,
                           FHd
                           )

        ' Row total. Together with 25 and 26 it takes the turquoise background and 140 as the
        ' fifth argument.
        XGrid1.X_Kolon_Ekle(
                             "T",
                             27,
                             "Satır Tutarı",
                             "tut_top",
                             140,
                             10,
                             "0",
                             "##,###.#0",
                             4,
                             True,
                             True,
                             Color.Turquoise,
                             Color.Blue,
                             DataGridViewColumnSortMode.NotSortable,
                             FHd
                             )

        ' Both excise tax columns, 28 and 29, are always added as "HM" with False. No setting
        ' controls them.
        XGrid1.X_Kolon_Ekle(
                         "HM",
                         28,
                         "ÖTV%",
                         "otvy",
                         60,
                         10,
                         "0",
                         "##,###.#0",
                         4,
                         False,
                         True,
                         Color.WhiteSmoke,
                         Color.Blue,
                         DataGridViewColumnSortMode.NotSortable,
                         FHd
                         )

        ' Excise tax amount. It uses 140 as the fifth argument like the other tax amounts, while
        ' its rate column otvy at index 28 uses 60.
        XGrid1.X_Kolon_Ekle(
                        "HM",
                        29,
                        "ÖTV Tutarı",
                        "otvt",
                        140,
                        10,
                        "0",
                        "##,###.#0",
                        4,
                        False,
                        True,
                        Color.WhiteSmoke,
                        Color.Blue,
                        DataGridViewColumnSortMode.NotSortable,
                        FHd
                        )

        ' Stok_Id_Yeni (sidnew) is a separate column from Stok_Id (sid) at index 3.
        XGrid1.X_Kolon_Ekle(
                          "T",
                          30,
                          "Stok_Id_Yeni",
                          "sidnew",
                          20,
                          5,
                          "0",
                          "",
                          4,
                          True,
                          False,
                          Color.WhiteSmoke,
                          Color.Blue,
                          DataGridViewColumnSortMode.NotSortable,
                          FHd
                          )


        ' Row note. Its sixth argument, 512, is the largest in the grid. Apart from column 0, this
        ' is the only "T" column passed False in the tenth argument.
        XGrid1.X_Kolon_Ekle(
                           "T",
                           31,
                           "Satır Açıklama",
                           "sack",
                           150,
                           512,
                           "",
                           "",
                           0,
                           False,
                           True,
                           Color.WhiteSmoke,
                           Color.Blue,
                           DataGridViewColumnSortMode.NotSortable,
                           FHd
                           )

        ' Staff id. Like the stock id at 3, it is an id-style column with True in the tenth
        ' argument and False in the eleventh. Its name partner per_ad follows at 33.
        XGrid1.X_Kolon_Ekle(
                           "T",
                           32,
                           "Personel Id",
                           "per_id",
                           20,
                           5,
                           "0",
                           "",
                           4,
                           True,
                           False,
                           Color.WhiteSmoke,
                           Color.Blue,
                           DataGridViewColumnSortMode.NotSortable,
                           FHd
                           )

        ' Staff name. It takes 150 and 200 in the fifth and sixth arguments, the same as the stock
        ' name sadi at index 5.
        XGrid1.X_Kolon_Ekle(
                           "T",
                           33,
                           "Personel Adı",
                           "per_ad",
                           150,
                           200,
                           "",
                           "",
                           0,
                           True,
                           True,
                           Color.WhiteSmoke,
                           Color.Blue,
                           DataGridViewColumnSortMode.NotSortable,
                           FHd
                           )

        ' Field indirim is a different column from a_indirim at index 47. This one is passed
        ' text-style arguments with no format, and a_indirim uses the two-decimal amount format.
        XGrid1.X_Kolon_Ekle(
                           "T",
                           34,
                           "İndirim",
                           "indirim",
                           150,
                           200,
                           "",
                           "",
                           0,
                           True,
                           True,
                           Color.WhiteSmoke,
                           Color.Blue,
                           DataGridViewColumnSortMode.NotSortable,
                           FHd
                           )

        ' Expense column. Every argument matches indirim just above apart from caption and field.
        XGrid1.X_Kolon_Ekle(
                           "T",
                           35,
                           "Masraf",
                           "masraf",
                           150,
                           200,
                           "",
                           "",
                           0,
                           True,
                           True,
                           Color.WhiteSmoke,
                           Color.Blue,
                           DataGridViewColumnSortMode.NotSortable,
                           FHd
                           )

        ' Stock kind. It is separate from a_reftip, "Stok Tipi", at index 53, which is passed the
        ' numeric "0" and 4 arguments and a turquoise background.
        XGrid1.X_Kolon_Ekle(
                          "T",
                          36,
                          "Stok Türü",
                          "sstur",
                          150,
                          200,
                          "",
                          "",
                          0,
                          True,
                          True,
                          Color.WhiteSmoke,
                          Color.Blue,
                          DataGridViewColumnSortMode.NotSortable,
                          FHd
                          )

        ' Columns 37 to 39 (main quantity, unit and unit price) and the warehouse id at 46 are the
        ' only columns with a yellow background.
        XGrid1.X_Kolon_Ekle(
                            "T",
                            37,
                            "Ana Miktar",
                            "smik",
                            50,
                            10,
                            "0",
                            "",
                            4,
                            True,
                            True,
                            Color.Yellow,
                            Color.Blue,
                            DataGridViewColumnSortMode.NotSortable,
                            FHd
                            )

        ' Main unit name. Its sixth argument, 100, differs from the 20 used by the unit name
        ' sabirim at index 7.
        XGrid1.X_Kolon_Ekle(
                            "T",
                            38,
                            "Ana Birim",
                            "sbrm",
                            50,
                            100,
                            "",
                            "",
                            0,
                            True,
                            True,
                            Color.Yellow,
                            Color.Blue,
                            DataGridViewColumnSortMode.NotSortable,
                            FHd
                            )

        ' The main unit price uses the same up-to-eight-decimal format as the unit price at index
        ' 8.
        XGrid1.X_Kolon_Ekle(
                            "T",
                            39,
                            "Ana Br.Fiyat",
                            "sfiyat",
                            100,
                            10,
                            "0",
                            "##,##0.#0######",
                            4,
                            True,
                            True,
                            Color.Yellow,
                            Color.Blue,
                            DataGridViewColumnSortMode.NotSortable,
                            FHd
                            )

        ' Unit multiplier. It uses the two-decimal amount format, so a multiplier of 12 shows as
        ' 12.00 and 0.5 as .50.
        XGrid1.X_Kolon_Ekle(
                          "T",
                          40,
                          "Çarpan",
                          "sbrmcarp",
                          60,
                          10,
                          "0",
                          "##,###.#0",
                          4,
                          True,
                          True,
                          Color.Turquoise,
                          Color.Blue,
                          DataGridViewColumnSortMode.NotSortable,
                          FHd
                          )

        ' ÖİV% is added as "HM" with False, but its amount column at 42 is "T" with True. The ÖTV
        ' pair at 28 and 29 are both "HM".
        XGrid1.X_Kolon_Ekle(
                        "HM",
                        41,
                        "ÖİV%",
                        "oivy",
                        60,
                        10,
                        "0",
                        "##,###.#0",
                        4,
                        False,
                        True,
                        Color.WhiteSmoke,
                        Color.Blue,
                        DataGridViewColumnSortMode.NotSortable,
                        FHd
                        )

        ' Special communication tax amount. It is turquoise with the two-decimal format, like the
        ' other amount columns.
        XGrid1.X_Kolon_Ekle(
                      "T",
                      42,
                      "ÖİV Tutarı",
                      "oivt",
                      140,
                      10,
                      "0",
                      "##,###.#0",
                      4,
                      True,
                      True,
                      Color.Turquoise,
                      Color.Blue,
                      DataGridViewColumnSortMode.NotSortable,
                      FHd
                      )

        ' Columns 43 and 44 both have a blank caption and a width of 10, with False as the
        ' eleventh argument.
        XGrid1.X_Kolon_Ekle(
                     "T",
                     43,
                     " ",
                     "bos1",
                     10,
                     10,
                     "",
                     "",
                     0,
                     True,
                     False,
                     Color.WhiteSmoke,
                     Color.Blue,
                     DataGridViewColumnSortMode.NotSortable,
                     FHd
                     )

        ' Field a_sipdur has a blank caption. It is added with the same arguments as bos1 at 43,
        ' apart from the field name.
        XGrid1.X_Kolon_Ekle(
                     "T",
                     44,
                     " ",
                     "a_sipdur",
                     10,
                     10,
                     "",
                     "",
                     0,
                     True,
                     False,
                     Color.WhiteSmoke,
                     Color.Blue,
                     DataGridViewColumnSortMode.NotSortable,
                     FHd
                     )

        ' The warehouse combo (45) is bound to db_Ambar in both branches. Only the tenth argument
        ' changes: True when the setting equals XL_Hayir, otherwise False.
        If KUL.PRM_EHa_degdepo = XL_Hayir Then

            ' For "CBRO" the lookup table is the second argument, so index, caption and field
            ' shift one place right. The string after the two numbers is a single space, not
            ' empty. Only 45 and 50 use DimGray as the second colour.
            XGrid1.X_Kolon_Ekle(
                                "CBRO",
                                db_Ambar,
                                45,
                                "Depo Adı",
                                "a_ambar_adi",
                                100,
                                100,
                                " ",
                                "",
                                0,
                                True,
                                True,
                                Color.WhiteSmoke,
                                Color.DimGray,
                                DataGridViewColumnSortMode.NotSortable,
                                FHd
                                )

        Else

            ' Else branch of PRM_EHa_degdepo. The same db_Ambar table, index, field and colours
            ' are passed, with False as the tenth argument.
            XGrid1.X_Kolon_Ekle(
                                "CBRO",
                                db_Ambar,
                                45,
                                "Depo Adı",
                                "a_ambar_adi",
                                100,
                                100,
                                " ",
                                "",
                                0,
                                False,
                                True,
                                Color.WhiteSmoke,
                                Color.DimGray,
                                DataGridViewColumnSortMode.NotSortable,
                                FHd
                                )


        End If

        ' The warehouse id sits right after the warehouse name combo and is a plain "T" column. No
        ' setting controls it.
        XGrid1.X_Kolon_Ekle(
                            "T",
                            46,
                            "Depo Id",
                            "a_ambar_id",
                            10,
                            10,
                            "",
                            "",
                            0,
                            True,
                            True,
                            Color.Yellow,
                            Color.Blue,
                            DataGridViewColumnSortMode.NotSortable,
                            FHd
                            )

        ' Row discount amount field a_indirim. It is fixed as "HM" with False, with no setting
        ' behind it.
        XGrid1.X_Kolon_Ekle(
                           "HM",
                           47,
                           "Satır İndirimi",
                           "a_indirim",
                           100,
                           10,
                           "0",
                           "##,###.#0",
                           4,
                           False,
                           True,
                           Color.WhiteSmoke,
                           Color.Blue,
                           DataGridViewColumnSortMode.NotSortable,
                           FHd
                           )



        ' G.İsk% and G.İsk Tut (48 and 49) are always added as "T" with True. They are not tied to
        ' the discount setting that controls 10 to 15.
        XGrid1.X_Kolon_Ekle(
                          "T",
                          48,
                          "G.İsk%",
                          "a_gsisko",
                          50,
                          10,
                          "0",
                          "",
                          4,
                          True,
                          True,
                          Color.WhiteSmoke,
                          Color.Blue,
                          DataGridViewColumnSortMode.NotSortable,
                          FHd
                          )

        ' General discount amount. It takes 100 as the fifth argument, where its percentage
        ' a_gsisko at 48 takes 50.
        XGrid1.X_Kolon_Ekle(
                          "T",
                          49,
                          "G.İsk Tut",
                          "a_gsiskt",
                          100,
                          10,
                          "0",
                          "##,###.#0",
                          4,
                          True,
                          True,
                          Color.Turquoise,
                          Color.Blue,
                          DataGridViewColumnSortMode.NotSortable,
                          FHd
                          )

        ' The currency combo is bound to db_Doviz. Unlike the warehouse combo, no setting controls
        ' it: the tenth argument is always False.
        XGrid1.X_Kolon_Ekle(
                           "CBRO",
                           db_Doviz,
                           50,
                           "Döviz Türü",
                           "sdovadi",
                           100,
                           100,
                           " ",
                           "",
                           0,
                           False,
                           True,
                           Color.WhiteSmoke,
                           Color.DimGray,
                           DataGridViewColumnSortMode.NotSortable,
                           FHd
                           )

        ' Currency unit price. Like the other currency amounts it passes no number format.
        XGrid1.X_Kolon_Ekle(
                          "T",
                          51,
                          "Döv.Brm.Fiyatı",
                          "sdovtutharic",
                          50,
                          10,
                          "0",
                          "",
                          4,
                          True,
                          True,
                          Color.Turquoise,
                          Color.Blue,
                          DataGridViewColumnSortMode.NotSortable,
                          FHd
                          )

        ' The caption reads "Sayısal Not" while the field is a_fatfiyat. It is fixed as "HM" with
        ' False in the tenth argument.
        XGrid1.X_Kolon_Ekle(
                            "HM",
                            52,
                            "Sayısal Not",
                            "a_fatfiyat",
                            100,
                            10,
                            "0",
                            "",
                            4,
                            False,
                            True,
                            Color.WhiteSmoke,
                            Color.Blue,
                            DataGridViewColumnSortMode.NotSortable,
                            FHd
                            )

        ' Stock type reference. It is the last column with the numeric "0" and 4 arguments, and
        ' the last with True in the eleventh argument.
        XGrid1.X_Kolon_Ekle(
                            "T",
                            53,
                            "Stok Tipi",
                            "a_reftip",
                            50,
                            10,
                            "0",
                            "",
                            4,
                            True,
                            True,
                            Color.Turquoise,
                            Color.Blue,
                            DataGridViewColumnSortMode.NotSortable,
                            FHd
                            )
        ' From index 54 to 61 every column is added as "T" with True, then False, and a turquoise
        ' background. Only the caption, field, fifth argument and, at 60, the format differ.
        XGrid1.X_Kolon_Ekle(
                           "T",
                           54,
                           "Tur",
                           "a_tur",
                           80,
                           10,
                           "",
                           "",
                           0,
                           True,
                           False,
                           Color.Turquoise,
                           Color.Blue,
                           DataGridViewColumnSortMode.NotSortable,
                           FHd
                           )
        ' Field a_id here is a grid column. It is not the a_id column returned by the warehouse
        ' and currency lookups.
        XGrid1.X_Kolon_Ekle(
                            "T",
                            55,
                            "Id",
                            "a_id",
                            80,
                            10,
                            "",
                            "",
                            0,
                            True,
                            False,
                            Color.Turquoise,
                            Color.Blue,
                            DataGridViewColumnSortMode.NotSortable,
                            FHd
                            )
        ' Min/max level, added with the same arguments as 54, 55 and 57 to 59, apart from caption
        ' and field.
        XGrid1.X_Kolon_Ekle(
                           "T",
                           56,
                           "MinMax Seviye",
                           "MMSEV",
                           80,
                           10,
                           "",
                           "",
                           0,
                           True,
                           False,
                           Color.Turquoise,
                           Color.Blue,
                           DataGridViewColumnSortMode.NotSortable,
                           FHd
                           )

        ' Serial or lot column, same argument pattern as the rest of 54 to 61.
        XGrid1.X_Kolon_Ekle(
                            "T",
                            57,
                            "SeriLot",
                            "a_selo",
                            80,
                            10,
                            "",
                            "",
                            0,
                            True,
                            False,
                            Color.Turquoise,
                            Color.Blue,
                            DataGridViewColumnSortMode.NotSortable,
                            FHd
                            )

        ' Excise tax kind. It is separate from the rate otvy at 28 and the amount otvt at 29.
        XGrid1.X_Kolon_Ekle(
                            "T",
                            58,
                            "Ötv Türü",
                            "a_otvturu",
                            80,
                            10,
                            "",
                            "",
                            0,
                            True,
                            False,
                            Color.Turquoise,
                            Color.Blue,
                            DataGridViewColumnSortMode.NotSortable,
                            FHd
                            )


        ' Option days, with the same arguments as its neighbours in the 54 to 61 block.
        XGrid1.X_Kolon_Ekle(
                            "T",
                            59,
                            "Opsiyon Günü",
                            "sopsgun",
                            80,
                            10,
                            "",
                            "",
                            0,
                            True,
                            False,
                            Color.Turquoise,
                            Color.Blue,
                            DataGridViewColumnSortMode.NotSortable,
                            FHd
                            )

        ' Only numeric-format column that still passes an empty seventh argument and 0 in the
        ' ninth. Every other formatted column uses "0" and 4.
        XGrid1.X_Kolon_Ekle(
                            "T",
                            60,
                            "Brm Fiy Kdvli",
                            "sbrmfykdv",
                            80,
                            10,
                            "",
                            "##,###.#0",
                            0,
                            True,
                            False,
                            Color.Turquoise,
                            Color.Blue,
                            DataGridViewColumnSortMode.NotSortable,
                            FHd
                            )

        ' Index 61 is the last, so the grid holds 62 columns, numbered 0 to 61. A new column would
        ' take index 62 and must be added before the X_Tasarim_Yukle call.
        XGrid1.X_Kolon_Ekle(
                          "T",
                          61,
                          "Referans Türü",
                          "a_reftur",
                          80,
                          10,
                          "",
                          "",
                          0,
                          True,
                          False,
                          Color.Turquoise,
                          Color.Blue,
                          DataGridViewColumnSortMode.NotSortable,
                          FHd
                          )

        ' Called only after all 62 columns have been added. Columns added after this call would
        ' not be part of what it loads.
        XGrid1.X_Tasarim_Yukle()

        ' With the group panel hidden, there is nowhere to drag a column header to group rows.
        XGrid1.GridView1.OptionsView.ShowGroupPanel = False
        ' This row height applies to every row, including those showing the combo columns.
        XGrid1.GridView1.RowHeight = 25

        ' The selection colour is set before multi-select is switched on. Both settings apply
        ' together once the view draws.
        XGrid1.GridView1.Appearance.SelectedRow.BackColor = System.Drawing.Color.LightGreen
        ' Several cells can be selected at once from here on. The LightGreen colour set just above
        ' is the one given for selected rows.
        XGrid1.GridView1.OptionsSelection.MultiSelect = True
        ' DevExpress uses MultiSelectMode only while MultiSelect is True, so keep both lines. With
        ' CellSelect, the selection is made of blocks of cells, not whole rows.
        XGrid1.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        ' This is set after X_Tasarim_Yukle, so True holds over any value that the design load
        ' gives Renk_Tayfi.
        XGrid1.Renk_Tayfi = True
        ' This disables the grid's own MenuItem28. The form also declares a field named
        ' MenuItem28, and that one is not changed here.
        XGrid1.MenuItem28.Enabled = False

        ' Filtering is switched off last, after the design load and view settings.
        XGrid1.Filtre_Kapat()

    End Sub

    ''' <summary>
    ''' The body is empty, so a call changes nothing, and e.Handled keeps whatever value the caller
    ''' passed. The Ad string is not read.
    ''' </summary>
    Public Sub EYAZ_KeyPress(ByVal Ad As String, ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub

    ''' <summary>
    ''' The body is empty, so e.Handled and e.SuppressKeyPress are left as they arrived, and the key
    ''' goes on to normal handling.
    ''' </summary>
    Public Sub EYAZ_KeyDown(ByVal Ad As String, ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    ''' <summary>
    ''' Empty focus-gained handler. It reads neither Ad nor sender, so calling it with any values
    ''' has no effect.
    ''' </summary>
    Public Sub EYAZ_GotFocus(ByVal Ad As String, ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Empty focus-lost handler, the partner of EYAZ_GotFocus. Calling it leaves the form state
    ''' unchanged.
    ''' </summary>
    Public Sub EYAZ_LostFocus(ByVal Ad As String, ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

#End Region

End Class
