' Rebuilds two kinds of lists on the CARI form: the translated option lists, and the action list
' in ComboBox4, which is filtered by the user's permissions. The Select Case on L_LISAN first
' writes all 27 XL_COMBO4_ITEM texts and refills ComboBox3, ComboBox13, ComboBox14 and ComboBox7
' for one language. Only after that does the end of the method read those texts into ComboBox4, so
' the two halves must stay in this order. The state shared by both halves is the form's combo
' boxes and the XL_COMBO4_ITEM values. Each gated action asks Menuye_Yetkili_mi with a menu name
' and the numeric user code taken from KUL.KOD.
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraTreeList
Imports eyaz.eyazdll4

Partial Public Class CARI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the action list in ComboBox4 and the option lists in ComboBox3, ComboBox13,
    ''' ComboBox14 and ComboBox7 for the language in L_LISAN. An action goes into ComboBox4 only
    ''' when Menuye_Yetkili_mi allows its menu for the current user. Every list is cleared before it
    ''' is filled, so calling this again, for example after a language change, replaces the entries
    ''' instead of adding duplicates.
    ''' </summary>
    Sub islem_yukle()
        ' ComboBox4 is cleared here but refilled only after the Select Case below. Its entries are
        ' the XL_COMBO4_ITEM texts, and those must first be set by the branch for the current
        ' language.
        ComboBox4.Items.Clear()
        ' The empty first entry keeps index 0 free of any action. Index 0 or blank text therefore
        ' means no action was picked, and every real action sits at index 1 or higher.
        ComboBox4.Items.Add("")

        ' These three boxes are cleared here and again inside each branch, while ComboBox7 is
        ' cleared only inside the branches. Every branch, Case Else included, clears and refills
        ' all four, so each box ends up with only the current language's entries.
        ComboBox3.Items.Clear()
        ' Between this Clear and the matching branch below, ComboBox13 has no items and so no
        ' valid selection. Nothing between here and the branch reads the box, so this gap is never
        ' visible to the rest of the method.
        ComboBox13.Items.Clear()
        ' ComboBox14 goes through the same steps as ComboBox3 and ComboBox13: it is emptied here,
        ' emptied again in the branch, filled with the same three texts and reset to index 0.
        ' After the call the three boxes hold identical lists, but each keeps its own selection.
        ComboBox14.Items.Clear()

        ' Each branch must assign all 27 XL_COMBO4_ITEM values. They are not declared in this
        ' method, so their values outlive the call. A branch that skipped one would leave the text
        ' from an earlier call or language in that slot.
        Select Case L_LISAN
            ' The string cases are matched under the file's Option Compare setting, which by
            ' default is a binary, case-sensitive comparison. A spelling that matches no case
            ' still ends in Case Else, which assigns the same Turkish texts as this branch, so the
            ' visible result is the same.
            Case "a_turkce"
                ' The number in an XL_COMBO4_ITEM name is not its position in ComboBox4. Item 25
                ' is added after 26 and 27, and items the user may not use are skipped. An
                ' action's index therefore shifts with the user's permissions, and the index alone
                ' does not identify it.
                XL_COMBO4_ITEM01 = "Perakende Satış Faturası Ekle"
                ' Each text is both what the user sees in ComboBox4 and, because indices shift
                ' with permissions, the one stable thing that ties an entry to its action. In this
                ' branch no two of the 27 texts are equal, so a selected text maps back to a
                ' single item.
                XL_COMBO4_ITEM02 = "Toptan Satış Faturası Ekle"
                XL_COMBO4_ITEM03 = "Alış Faturası Ekle"
                XL_COMBO4_ITEM04 = "Alış Faturası Ekle KDV Dahil"
                ' Items 05 and 06, together with 25, are the only texts that reach ComboBox4
                ' without a permission check. Any user working in this language therefore sees
                ' these two entries.
                XL_COMBO4_ITEM05 = "Cari Hesap Ektresi Bakiyeli"
                XL_COMBO4_ITEM06 = "Cari Hesap Ektresi Detaylı"
                ' Item 07 is the only entry that depends on MenuItem43. Denying that menu removes
                ' just this one entry and moves every later entry up by one index.
                XL_COMBO4_ITEM07 = "Taksitli Satışları Göster"
                XL_COMBO4_ITEM08 = "Cari Hesap Tahsilat"
                XL_COMBO4_ITEM09 = "Cari Hesap Ödeme (Satış)"
                XL_COMBO4_ITEM10 = "Alınan Havale"
                XL_COMBO4_ITEM11 = "Gönderilen Havale"
                XL_COMBO4_ITEM12 = "Kasa Tahsilat"
                XL_COMBO4_ITEM13 = "Kasa Ödeme"
                XL_COMBO4_ITEM14 = "Verilen Fiyat Farkı Faturası"
                XL_COMBO4_ITEM15 = "Alınan Fiyat Farkı Faturası"
                XL_COMBO4_ITEM16 = "Verilen Hizmet Faturası"
                XL_COMBO4_ITEM17 = "Alınan Hizmet Faturası"
                XL_COMBO4_ITEM18 = "Müstahsil Makbuzu"
                XL_COMBO4_ITEM19 = "Gider Makbuzu"
                XL_COMBO4_ITEM20 = "Mal Alım İrsaliyesi"
                XL_COMBO4_ITEM21 = "Perakende Satış İrsaliyesi"
                XL_COMBO4_ITEM22 = "Toptan Satış İrsaliyesi"
                XL_COMBO4_ITEM23 = "Satış Fişi"
                XL_COMBO4_ITEM24 = "Alış Fişi"
                ' This text is numbered 25 but becomes the last entry of ComboBox4, after items 26
                ' and 27. With every menu allowed it sits at index 27.
                XL_COMBO4_ITEM25 = "Kalan Borç Taksit Yapılandırması"
                ' Items 26 and 27 each depend on a menu of their own, MenuItem12 and MenuItem361.
                ' This order pair can therefore appear even when neither the sale menu nor the
                ' purchase menu is allowed.
                XL_COMBO4_ITEM26 = "Alınan Sipariş"
                XL_COMBO4_ITEM27 = "Verilen Sipariş"

                ' Every language adds the three entries in the same order, so index 0, 1 and 2
                ' mean Mümkün, Uyar and Durdur or their translation whichever language is active.
                ' A new language has to keep this order, or the same index would stand for a
                ' different level.
                ComboBox3.Items.Clear()
                ' Case Else assigns exactly the same texts as this branch, so the Turkish wording
                ' is kept in two places. A change made here and not copied there would make an
                ' unrecognised L_LISAN show different Turkish than a_turkce does.
                ComboBox3.Items.Add("Mümkün")
                ComboBox3.Items.Add("Uyar")
                ComboBox3.Items.Add("Durdur")
                ' Setting SelectedIndex raises the box's SelectedIndexChanged event, so any
                ' handler on these boxes runs during this load with index 0. The reset also drops
                ' whatever was selected before the reload, because Clear has just emptied the
                ' list.
                ComboBox3.SelectedIndex = 0

                ' ComboBox13 receives the same three texts in the same order as ComboBox3. Index 1
                ' therefore means the same level in both boxes, and a value read from one can be
                ' put into the other by its index.
                ComboBox13.Items.Clear()
                ComboBox13.Items.Add("Mümkün")
                ComboBox13.Items.Add("Uyar")
                ComboBox13.Items.Add("Durdur")
                ' Setting SelectedIndex to 0 works only because three items were added just
                ' before. On an empty ComboBox, index 0 is out of range and WinForms throws
                ' ArgumentOutOfRangeException. Any reordering must keep the Add calls ahead of
                ' this assignment.
                ComboBox13.SelectedIndex = 0

                ComboBox14.Items.Clear()
                ComboBox14.Items.Add("Mümkün")
                ComboBox14.Items.Add("Uyar")
                ComboBox14.Items.Add("Durdur")
                ' After this assignment, all three level boxes show their first entry, whatever
                ' each showed before the reload. This method does not restore a level that was
                ' shown before.
                ComboBox14.SelectedIndex = 0

                ' ComboBox7 holds four rating levels, from Normal at index 0 to Özel at index 3.
                ' Every language adds them in this same order, so only the index, not the text,
                ' carries the same meaning across languages.
                ComboBox7.Items.Clear()
                ' ComboBox7 is filled apart from the three level boxes and has four entries
                ' instead of three. Index 3 is therefore valid here but would be out of range on
                ' ComboBox3, ComboBox13 or ComboBox14.
                ComboBox7.Items.Add("Normal")
                ComboBox7.Items.Add("İyi")
                ComboBox7.Items.Add("Çok İyi")
                ComboBox7.Items.Add("Özel")
                ' ComboBox7 is the last box reset in the branch. Any SelectedIndexChanged handler
                ' raised by these resets runs while ComboBox4 still holds only its blank entry,
                ' because the actions are added after the Select Case.
                ComboBox7.SelectedIndex = 0

            ' Each remaining language branch repeats the Turkish layout: the same 27 assignments,
            ' three entries in each of ComboBox3, ComboBox13 and ComboBox14, and four in
            ' ComboBox7, each list set to index 0.
            Case "a_azeri"
                ' Only the texts change from branch to branch. The item numbers, and so the menu
                ' that gates each entry further down, are the same in every language.
                XL_COMBO4_ITEM01 = "Pərakəndə Satış Fakturası Əlavə et"
                XL_COMBO4_ITEM02 = "Toptan Satış Fakturası Əlavə et"
                XL_COMBO4_ITEM03 = "Alış Fakturası Əlavə et"
                XL_COMBO4_ITEM04 = "Alış Fakturası Əlavə KDV Dahil"
                XL_COMBO4_ITEM05 = "Cari Hesab Ektresi Bakiyeli"
                XL_COMBO4_ITEM06 = "Cari Hesab Ektresi Geniş"
                XL_COMBO4_ITEM07 = "Taksitli satışları Göstər"
                XL_COMBO4_ITEM08 = "Cari Hesab tahsilatı"
                XL_COMBO4_ITEM09 = "Cari Hesab Ödəmə (Satış)"
                XL_COMBO4_ITEM10 = "Alınan Havale"
                XL_COMBO4_ITEM11 = "Göndərilən Havale"
                XL_COMBO4_ITEM12 = "Kasa tahsilatı"
                XL_COMBO4_ITEM13 = "Kasa Ödəmə"
                XL_COMBO4_ITEM14 = "Verilən Qiymət Farkı Fakturası"
                XL_COMBO4_ITEM15 = "Alınan Qiymət Farkı Fakturası"
                XL_COMBO4_ITEM16 = "Səslərin Xidmət Fakturası"
                XL_COMBO4_ITEM17 = "Alınan Xidmət Fakturası"
                XL_COMBO4_ITEM18 = "Müstahsil Makbuzu"
                XL_COMBO4_ITEM19 = "Gider Makbuzu"
                XL_COMBO4_ITEM20 = "Mal Alış İrsaliyəsi"
                XL_COMBO4_ITEM21 = "Pərakəndə Satış İrsaliyəsi"
                XL_COMBO4_ITEM22 = "Toptan Satış İrsaliyəsi"
                XL_COMBO4_ITEM23 = "Satış Çeki"
                XL_COMBO4_ITEM24 = "Alış Çeki"
                XL_COMBO4_ITEM25 = "Qalan Borc Kredit Quruluşlandırması"
                XL_COMBO4_ITEM26 = "Alınan Sipariş"
                XL_COMBO4_ITEM27 = "Verilen Sipariş"

                ' This level list shares its first text with the Turkish list but not its second
                ' and third. A check made against the Turkish texts would match only index 0 here,
                ' whereas a check made by index works in both languages.
                ComboBox3.Items.Clear()
                ComboBox3.Items.Add("Mümkün")
                ComboBox3.Items.Add("Xəbərdar Et")
                ComboBox3.Items.Add("Dayandır")
                ComboBox3.SelectedIndex = 0

                ComboBox13.Items.Clear()
                ComboBox13.Items.Add("Mümkün")
                ComboBox13.Items.Add("Xəbərdar Et")
                ComboBox13.Items.Add("Dayandır")
                ComboBox13.SelectedIndex = 0

                ComboBox14.Items.Clear()
                ComboBox14.Items.Add("Mümkün")
                ComboBox14.Items.Add("Xəbərdar Et")
                ComboBox14.Items.Add("Dayandır")
                ComboBox14.SelectedIndex = 0

                ComboBox7.Items.Clear()
                ComboBox7.Items.Add("Normal")
                ComboBox7.Items.Add("Yaxşı")
                ComboBox7.Items.Add("Çox yaxşı")
                ComboBox7.Items.Add("Xüsusi")
                ComboBox7.SelectedIndex = 0

            ' Whichever language is active, ComboBox4 keeps the item order set after the Select
            ' Case. A given set of permissions therefore gives an action the same index in English
            ' as in Turkish.
            Case "a_english"
                XL_COMBO4_ITEM01 = "Add Retail Sales Invoice"
                XL_COMBO4_ITEM02 = "Wholesale Billing Insert"
                XL_COMBO4_ITEM03 = "Add Purchase Invoice"
                XL_COMBO4_ITEM04 = "Add Purchase Invoice KDV Included"
                XL_COMBO4_ITEM05 = "The Current Account Balance with Ektresi"
                XL_COMBO4_ITEM06 = "Current Account Details Ektresi"
                XL_COMBO4_ITEM07 = "Installment Sales Show"
                XL_COMBO4_ITEM08 = "Current Account Revenue"
                XL_COMBO4_ITEM09 = "Current Account Payments (Sales)"
                XL_COMBO4_ITEM10 = "Received Remittances"
                XL_COMBO4_ITEM11 = "Sent Remittances"
                XL_COMBO4_ITEM12 = "Case Collection"
                XL_COMBO4_ITEM13 = "Cash Payment"
                XL_COMBO4_ITEM14 = "Given Invoice Price Difference"
                XL_COMBO4_ITEM15 = "Received Invoice Price Difference"
                XL_COMBO4_ITEM16 = "Billing for Services Provided"
                XL_COMBO4_ITEM17 = "Received Invoice Service"
                XL_COMBO4_ITEM18 = "Producer Receipt"
                XL_COMBO4_ITEM19 = "Expense Receipt"
                XL_COMBO4_ITEM20 = "Waybill of Goods"
                XL_COMBO4_ITEM21 = "Retail Sales of Waybill"
                XL_COMBO4_ITEM22 = "Wholesale sales of Waybill"
                XL_COMBO4_ITEM23 = "Sales slip"
                XL_COMBO4_ITEM24 = "Purchase Receipt"
                XL_COMBO4_ITEM25 = "Remaining Debt Financing Configuration"
                XL_COMBO4_ITEM26 = "Alınan Sipariş"
                XL_COMBO4_ITEM27 = "Verilen Sipariş"


                ' The English and French branches add exactly the same three level texts. In those
                ' two languages the level text alone does not show which language is active, but
                ' the index still shows the level.
                ComboBox3.Items.Clear()
                ComboBox3.Items.Add("Possible")
                ComboBox3.Items.Add("Note")
                ComboBox3.Items.Add("Stop")
                ComboBox3.SelectedIndex = 0

                ComboBox13.Items.Clear()
                ComboBox13.Items.Add("Possible")
                ComboBox13.Items.Add("Note")
                ComboBox13.Items.Add("Stop")
                ComboBox13.SelectedIndex = 0

                ComboBox14.Items.Clear()
                ComboBox14.Items.Add("Possible")
                ComboBox14.Items.Add("Note")
                ComboBox14.Items.Add("Stop")
                ComboBox14.SelectedIndex = 0

                ComboBox7.Items.Clear()
                ComboBox7.Items.Add("Normal")
                ComboBox7.Items.Add("Good")
                ComboBox7.Items.Add("Very Good")
                ComboBox7.Items.Add("Private")
                ComboBox7.SelectedIndex = 0

            ' This branch, like every other, assigns all 27 items before refilling the boxes. A
            ' branch that left one out would carry that item's text over from whichever language
            ' was loaded before.
            Case "a_german"
                XL_COMBO4_ITEM01 = "Add Retail Sales Invoice"
                XL_COMBO4_ITEM02 = "Wholesale Billing Insert"
                XL_COMBO4_ITEM03 = "Add Purchase Invoice"
                XL_COMBO4_ITEM04 = "Add Purchase Invoice KDV Included"
                XL_COMBO4_ITEM05 = "die Leistungsbilanz mit Ektresi"
                XL_COMBO4_ITEM06 = "Current Account Details Ektresi"
                XL_COMBO4_ITEM07 = "Teilzahlungsverkäufen Show"
                XL_COMBO4_ITEM08 = "Current Account Revenue"
                XL_COMBO4_ITEM09 = "Current Account Zahlungen (Verkäufe)"
                XL_COMBO4_ITEM10 = "Received Remittances"
                XL_COMBO4_ITEM11 = "Sent Remittances"
                XL_COMBO4_ITEM12 = "Case Collection"
                XL_COMBO4_ITEM13 = "Cash Payment"
                XL_COMBO4_ITEM14 = "Angesichts Rechnungspreis Difference"
                XL_COMBO4_ITEM15 = "Received Rechnungspreis Difference"
                XL_COMBO4_ITEM16 = "Billing für geleistete Dienste"
                XL_COMBO4_ITEM17 = "Received Invoice Service"
                XL_COMBO4_ITEM18 = "Producer Receipt"
                XL_COMBO4_ITEM19 = "Expense Receipt"
                XL_COMBO4_ITEM20 = "Waybill von Waren"
                XL_COMBO4_ITEM21 = "Retail Sales von Waybill"
                XL_COMBO4_ITEM22 = "Wholesale Umsatz von Waybill"
                XL_COMBO4_ITEM23 = "Kassenzettel"
                XL_COMBO4_ITEM24 = "Kaufbeleg"
                XL_COMBO4_ITEM25 = "Verbleibende Fremdfinanzierung Configuration"
                XL_COMBO4_ITEM26 = "Alınan Sipariş"
                XL_COMBO4_ITEM27 = "Verilen Sipariş"


                ComboBox3.Items.Clear()
                ComboBox3.Items.Add("Möglich")
                ComboBox3.Items.Add("Note")
                ComboBox3.Items.Add("Stop")
                ComboBox3.SelectedIndex = 0

                ComboBox13.Items.Clear()
                ComboBox13.Items.Add("Möglich")
                ComboBox13.Items.Add("Note")
                ComboBox13.Items.Add("Stop")
                ComboBox13.SelectedIndex = 0

                ComboBox14.Items.Clear()
                ComboBox14.Items.Add("Möglich")
                ComboBox14.Items.Add("Note")
                ComboBox14.Items.Add("Stop")
                ComboBox14.SelectedIndex = 0

                ComboBox7.Items.Clear()
                ComboBox7.Items.Add("Normal")
                ComboBox7.Items.Add("gut")
                ComboBox7.Items.Add("sehr gut")
                ComboBox7.Items.Add("Private")
                ComboBox7.SelectedIndex = 0

            ' The French texts contain accented characters, which Items.Add stores as the strings
            ' given. Nothing in this method changes their case or trims them before they are
            ' shown.
            Case "a_french"
                XL_COMBO4_ITEM01 = "Ajouter facture de vente au détail"
                XL_COMBO4_ITEM02 = "encart de facturation de gros"
                XL_COMBO4_ITEM03 = "Ajouter facture d'achat"
                XL_COMBO4_ITEM04 = "Ajouter KDV facture d'achat inclus"
                XL_COMBO4_ITEM05 = "La balance du compte courant avec Ektresi"
                XL_COMBO4_ITEM06 = "Détails du compte courant Ektresi"
                XL_COMBO4_ITEM07 = "Afficher les ventes à tempérament» "
                XL_COMBO4_ITEM08 = "recettes du compte courant"
                XL_COMBO4_ITEM09 = "balance des paiements courants (ventes)"
                XL_COMBO4_ITEM10 = "envois d'argent"
                XL_COMBO4_ITEM11 = "transferts d'argent"
                XL_COMBO4_ITEM12 = "Collection Case "
                XL_COMBO4_ITEM13 = "paiement en espèces"
                XL_COMBO4_ITEM14 = "Compte tenu de la différence de prix de facturation"
                XL_COMBO4_ITEM15 = "Reçu Différence prix de la facture"
                XL_COMBO4_ITEM16 = "facturation pour les services fournis"
                XL_COMBO4_ITEM17 = "reçu un service de facturation"
                XL_COMBO4_ITEM18 = "réception de la production "
                XL_COMBO4_ITEM19 = "reçu de frais "
                XL_COMBO4_ITEM20 = "lettre de transport de marchandises"
                XL_COMBO4_ITEM21 = "ventes au détail de la lettre de transport"
                XL_COMBO4_ITEM22 = "Les ventes en gros de la Feuille de route"
                XL_COMBO4_ITEM23 = "Reçu de vente"
                XL_COMBO4_ITEM24 = "Reçu d'achat"
                XL_COMBO4_ITEM25 = "Configuration restant Financement par emprunt"
                XL_COMBO4_ITEM26 = "Alınan Sipariş"
                XL_COMBO4_ITEM27 = "Verilen Sipariş"


                ComboBox3.Items.Clear()
                ComboBox3.Items.Add("Possible")
                ComboBox3.Items.Add("Note")
                ComboBox3.Items.Add("Stop")
                ComboBox3.SelectedIndex = 0

                ComboBox13.Items.Clear()
                ComboBox13.Items.Add("Possible")
                ComboBox13.Items.Add("Note")
                ComboBox13.Items.Add("Stop")
                ComboBox13.SelectedIndex = 0

                ComboBox14.Items.Clear()
                ComboBox14.Items.Add("Possible")
                ComboBox14.Items.Add("Note")
                ComboBox14.Items.Add("Stop")
                ComboBox14.SelectedIndex = 0

                ComboBox7.Items.Clear()
                ComboBox7.Items.Add("Normal")
                ComboBox7.Items.Add("bon")
                ComboBox7.Items.Add("Très bien")
                ComboBox7.Items.Add("Privé")
                ComboBox7.SelectedIndex = 0

            ' The Russian branch puts Cyrillic text into the same four boxes, with the same entry
            ' counts: 3, 3, 3 and 4. A code that relies on these counts holds in this language as
            ' well.
            Case "a_russian"
                XL_COMBO4_ITEM01 = "Добавить розничных продаж счета"
                XL_COMBO4_ITEM02 = "Оптовая Включить счетов"
                XL_COMBO4_ITEM03 = "Добавить Приходная накладная"
                XL_COMBO4_ITEM04 = "Добавить KDV Приходная накладная включена"
                XL_COMBO4_ITEM05 = "Сальдо счета текущих операций с Ektresi"
                XL_COMBO4_ITEM06 = "Текущий счет Ektresi Подробная информация"
                XL_COMBO4_ITEM07 = "Рассрочка продаж Show"
                XL_COMBO4_ITEM08 = "Текущий счет доходов"
                XL_COMBO4_ITEM09 = "Текущий счет платежей (в продаже)"
                XL_COMBO4_ITEM10 = "Получено Денежные переводы"
                XL_COMBO4_ITEM11 = "Отправленные Денежные переводы"
                XL_COMBO4_ITEM12 = "Дело Коллекция"
                XL_COMBO4_ITEM13 = "наличный расчет"
                XL_COMBO4_ITEM14 = "Учитывая разницу цен счетов"
                XL_COMBO4_ITEM15 = "Поступила счетов разницы в цене"
                XL_COMBO4_ITEM16 = "счетов за услуги, оказываемые"
                XL_COMBO4_ITEM17 = "Поступила счета Сервис"
                XL_COMBO4_ITEM18 = "Производитель Квитанция"
                XL_COMBO4_ITEM19 = "Получение расходов"
                XL_COMBO4_ITEM20 = "накладной товаров"
                XL_COMBO4_ITEM21 = "Оборот розничной торговли в накладной"
                XL_COMBO4_ITEM22 = "Оптовые продажи накладной"
                XL_COMBO4_ITEM23 = "Кассовый чек"
                XL_COMBO4_ITEM24 = "товарный чек"
                XL_COMBO4_ITEM25 = "Осталось конфигурации долгового финансирования"
                XL_COMBO4_ITEM26 = "Alınan Sipariş"
                XL_COMBO4_ITEM27 = "Verilen Sipariş"

                ComboBox3.Items.Clear()
                ComboBox3.Items.Add("возможные")
                ComboBox3.Items.Add("Внимание")
                ComboBox3.Items.Add("Stop")
                ComboBox3.SelectedIndex = 0

                ComboBox13.Items.Clear()
                ComboBox13.Items.Add("возможные")
                ComboBox13.Items.Add("Внимание")
                ComboBox13.Items.Add("Stop")
                ComboBox13.SelectedIndex = 0

                ComboBox14.Items.Clear()
                ComboBox14.Items.Add("возможные")
                ComboBox14.Items.Add("Внимание")
                ComboBox14.Items.Add("Stop")
                ComboBox14.SelectedIndex = 0

                ComboBox7.Items.Clear()
                ComboBox7.Items.Add("Normal")
                ComboBox7.Items.Add("хорошо")
                ComboBox7.Items.Add("очень хорошо")
                ComboBox7.Items.Add("Частная")
                ComboBox7.SelectedIndex = 0

            ' Apart from the wording, this branch matches the others line for line. Every entry in
            ' ComboBox4 keeps the same position and the same menu gate as in the Turkish list.
            Case "a_flameng"
                XL_COMBO4_ITEM01 = "Voeg Retail Sales Invoice"
                XL_COMBO4_ITEM02 = "Wholesale Billing Invoegen"
                XL_COMBO4_ITEM03 = "Voeg aankoopfactuur"
                XL_COMBO4_ITEM04 = "Voeg aankoopfactuur KDV Inclusief"
                XL_COMBO4_ITEM05 = "de lopende rekening met Ektresi"
                XL_COMBO4_ITEM06 = "Huidige Account Details Ektresi"
                XL_COMBO4_ITEM07 = "Toon de verkoop op afbetaling"
                XL_COMBO4_ITEM08 = "Lopende rekening van de ontvangsten"
                XL_COMBO4_ITEM09 = "Huidige Account Betalingen (Sales)"
                XL_COMBO4_ITEM10 = "Ontvangen Remittances"
                XL_COMBO4_ITEM11 = "Verzonden Remittances"
                XL_COMBO4_ITEM12 = "Case Collection"
                XL_COMBO4_ITEM13 = "contante betaling"
                XL_COMBO4_ITEM14 = "Gezien Factuur prijsverschil"
                XL_COMBO4_ITEM15 = "ontvangen factuur prijsverschil"
                XL_COMBO4_ITEM16 = "Billing voor geleverde diensten"
                XL_COMBO4_ITEM17 = "ontvangen factuur Service"
                XL_COMBO4_ITEM18 = "Producent ontvangst"
                XL_COMBO4_ITEM19 = "Expense ontvangst"
                XL_COMBO4_ITEM20 = "AWB van goederen"
                XL_COMBO4_ITEM21 = "Retail Verkoop van AWB"
                XL_COMBO4_ITEM22 = "Groothandel verkoop van AWB"
                XL_COMBO4_ITEM23 = "Kassabon"
                XL_COMBO4_ITEM24 = "aankoopbewijs"
                XL_COMBO4_ITEM25 = "Resterende Schuldfinanciering Configuratie"
                XL_COMBO4_ITEM26 = "Alınan Sipariş"
                XL_COMBO4_ITEM27 = "Verilen Sipariş"


                ComboBox3.Items.Clear()
                ComboBox3.Items.Add("Mogelijk")
                ComboBox3.Items.Add("Note")
                ComboBox3.Items.Add("Stop")
                ComboBox3.SelectedIndex = 0

                ComboBox13.Items.Clear()
                ComboBox13.Items.Add("Mogelijk")
                ComboBox13.Items.Add("Note")
                ComboBox13.Items.Add("Stop")
                ComboBox13.SelectedIndex = 0

                ComboBox14.Items.Clear()
                ComboBox14.Items.Add("Mogelijk")
                ComboBox14.Items.Add("Note")
                ComboBox14.Items.Add("Stop")
                ComboBox14.SelectedIndex = 0

                ComboBox7.Items.Clear()
                ComboBox7.Items.Add("Normaal")
                ComboBox7.Items.Add("Good")
                ComboBox7.Items.Add("Zeer Goed")
                ComboBox7.Items.Add("Prive")
                ComboBox7.SelectedIndex = 0

            ' These texts are written right to left. This method changes no RightToLeft setting on
            ' the boxes, so their layout direction stays whatever the form already uses.
            Case "a_farsca"
                XL_COMBO4_ITEM01 = "اضافه کردن فاکتور فروش خرده فروشی"
                XL_COMBO4_ITEM02 = "درج حسابداری فروشی"
                XL_COMBO4_ITEM03 = "اضافه کردن فاکتور خرید"
                XL_COMBO4_ITEM04 = "اضافه کردن فاکتور خرید KDV شامل"
                XL_COMBO4_ITEM05 = "مانده حساب جاری با Ektresi"
                XL_COMBO4_ITEM06 = "جزئیات حساب جاری Ektresi"
                XL_COMBO4_ITEM07 = "فروش اقساطی نمایش"
                XL_COMBO4_ITEM08 = "عملکرد حساب جاری"
                XL_COMBO4_ITEM09 = "پرداخت حساب جاری (فروش)"
                XL_COMBO4_ITEM10 = "دریافت وجه"
                XL_COMBO4_ITEM11 = "ارسال وجه"
                XL_COMBO4_ITEM12 = "مجموعه حقوقی"
                XL_COMBO4_ITEM13 = "پرداخت نقدی"
                XL_COMBO4_ITEM14 = "فاکتور با توجه به تفاوت قیمت"
                XL_COMBO4_ITEM15 = "دریافتی تفاوت قیمت فاکتور"
                XL_COMBO4_ITEM16 = "صدور صورتحساب برای خدماتی که ارائه"
                XL_COMBO4_ITEM17 = "دریافت صورتحساب خدمات"
                XL_COMBO4_ITEM18 = "دریافت کننده"
                XL_COMBO4_ITEM19 = "دریافت هزینه"
                XL_COMBO4_ITEM20 = "راهنمای مسافرت کالا"
                XL_COMBO4_ITEM21 = "خرده فروشی فروش خط سیر مسافر"
                XL_COMBO4_ITEM22 = "فروشی فروش خط سیر مسافر"
                XL_COMBO4_ITEM23 = "فروش لغزش"
                XL_COMBO4_ITEM24 = "رسید خرید"
                XL_COMBO4_ITEM25 = "باقی مانده بدهی تامین مالی پیکربندی"
                XL_COMBO4_ITEM26 = "Alınan Sipariş"
                XL_COMBO4_ITEM27 = "Verilen Sipariş"


                ' As in every branch, index 0 of ComboBox3, ComboBox13 and ComboBox14 is the first
                ' level, here in Farsi. The value selected after the reload is that first level
                ' for all three boxes.
                ComboBox3.Items.Clear()
                ComboBox3.Items.Add("ممکن")
                ComboBox3.Items.Add("توجه کنید")
                ComboBox3.Items.Add("توقف")
                ComboBox3.SelectedIndex = 0

                ComboBox13.Items.Clear()
                ComboBox13.Items.Add("ممکن")
                ComboBox13.Items.Add("توجه کنید")
                ComboBox13.Items.Add("توقف")
                ComboBox13.SelectedIndex = 0

                ComboBox14.Items.Clear()
                ComboBox14.Items.Add("ممکن")
                ComboBox14.Items.Add("توجه کنید")
                ComboBox14.Items.Add("توقف")
                ComboBox14.SelectedIndex = 0

                ComboBox7.Items.Clear()
                ComboBox7.Items.Add("معمولی")
                ComboBox7.Items.Add("خوب")
                ComboBox7.Items.Add("خیلی خوب")
                ComboBox7.Items.Add("خصوصی")
                ComboBox7.SelectedIndex = 0

            ' The Chinese texts are added as plain strings. This method sets no font, so how they
            ' display depends on the font the boxes already have.
            Case "a_cince"
                XL_COMBO4_ITEM01 = "新增零售发票"
                XL_COMBO4_ITEM02 = "批发结算插入"
                XL_COMBO4_ITEM03 = "新增采购发票"
                XL_COMBO4_ITEM04 = "新增采购发票KDV族包括"
                XL_COMBO4_ITEM05 = "经常账户余额与Ektresi"
                XL_COMBO4_ITEM06 = "当前帐户详细Ektresi"
                XL_COMBO4_ITEM07 = "分期付款销售展"
                XL_COMBO4_ITEM08 = "当前帐户收入"
                XL_COMBO4_ITEM09 = "活期账户付款（销售）"
                XL_COMBO4_ITEM10 = "收到汇款"
                XL_COMBO4_ITEM11 = "发送汇款"
                XL_COMBO4_ITEM12 = "案例集"
                XL_COMBO4_ITEM13 = "现金付款"
                XL_COMBO4_ITEM14 = "由于发票价格差"
                XL_COMBO4_ITEM15 = "收到发票价格差"
                XL_COMBO4_ITEM16 = "所提供服务的帐单"
                XL_COMBO4_ITEM17 = "收到发票服务"
                XL_COMBO4_ITEM18 = "生产者收据"
                XL_COMBO4_ITEM19 = "费用收据"
                XL_COMBO4_ITEM20 = "货物运单"
                XL_COMBO4_ITEM21 = "零售业销货额的提单"
                XL_COMBO4_ITEM22 = "批发销售的提单"
                XL_COMBO4_ITEM23 = "销售单据"
                XL_COMBO4_ITEM24 = "购买收据"
                XL_COMBO4_ITEM25 = "剩余债务融资配置"
                XL_COMBO4_ITEM26 = "Alınan Sipariş"
                XL_COMBO4_ITEM27 = "Verilen Sipariş"

                ComboBox3.Items.Clear()
                ComboBox3.Items.Add("可能")
                ComboBox3.Items.Add("票据")
                ComboBox3.Items.Add("停止")
                ComboBox3.SelectedIndex = 0

                ComboBox13.Items.Clear()
                ComboBox13.Items.Add("可能")
                ComboBox13.Items.Add("票据")
                ComboBox13.Items.Add("停止")
                ComboBox13.SelectedIndex = 0

                ComboBox14.Items.Clear()
                ComboBox14.Items.Add("可能")
                ComboBox14.Items.Add("票据")
                ComboBox14.Items.Add("停止")
                ComboBox14.SelectedIndex = 0

                ComboBox7.Items.Clear()
                ComboBox7.Items.Add("正常")
                ComboBox7.Items.Add("好")
                ComboBox7.Items.Add("非常好")
                ComboBox7.Items.Add("私人")
                ComboBox7.SelectedIndex = 0

            ' As with the Farsi branch, this Arabic text is written right to left, and the method
            ' leaves the boxes' direction settings untouched.
            Case "a_arapca"
                XL_COMBO4_ITEM01 = "إضافة فاتورة مبيعات التجزئة"
                XL_COMBO4_ITEM02 = "إدراج الفواتير بالجملة"
                XL_COMBO4_ITEM03 = "إضافة فاتورة الشراء"
                XL_COMBO4_ITEM04 = "كيه دي في فاتورة شراء إضافة تضمين"
                XL_COMBO4_ITEM05 = "ورصيد الحساب الجاري مع Ektresi"
                XL_COMBO4_ITEM06 = "تفاصيل الحساب الجاري Ektresi"
                XL_COMBO4_ITEM07 = "عرض بيع بالتقسيط"
                ' The single quote inside this literal is part of the text. In Visual Basic a
                ' quote only starts a comment outside a string, so the closing double quote still
                ' ends the literal here.
                XL_COMBO4_ITEM08 = "مدفوعات الحساب الجاري' "
                XL_COMBO4_ITEM09 = "مدفوعات الحساب الجاري (المبيعات)"
                XL_COMBO4_ITEM10 = "التحويلات الواردة"
                XL_COMBO4_ITEM11 = "التحويلات المرسلة"
                XL_COMBO4_ITEM12 = "مجموعة القضية "
                XL_COMBO4_ITEM13 = "الدفع نقدا "
                XL_COMBO4_ITEM14 = "ونظرا فاتورة فرق السعر"
                XL_COMBO4_ITEM15 = "الفاتورة فرق السعرتلقى"
                XL_COMBO4_ITEM16 = "الفواتير عن الخدمات المقدمة"
                XL_COMBO4_ITEM17 = "خدمة الفاتورةتلقى "
                XL_COMBO4_ITEM18 = "إيصال المنتج "
                XL_COMBO4_ITEM19 = "إيصال نفقات "
                XL_COMBO4_ITEM20 = "بوليصة الشحن للبضائع"
                XL_COMBO4_ITEM21 = "مبيعات التجزئة من بوليصة الشحن"
                XL_COMBO4_ITEM22 = "مبيعات الجملة في بيان الشحنة"
                XL_COMBO4_ITEM23 = "مبيعات زلة"
                XL_COMBO4_ITEM24 = "شراء الإيصال"
                XL_COMBO4_ITEM25 = "تكوين الدين المتبقية تمويل"
                XL_COMBO4_ITEM26 = "Alınan Sipariş"
                XL_COMBO4_ITEM27 = "Verilen Sipariş"

                ComboBox3.Items.Clear()
                ComboBox3.Items.Add("المحتملة")
                ComboBox3.Items.Add("ملاحظة")
                ComboBox3.Items.Add("إيقاف")
                ComboBox3.SelectedIndex = 0

                ComboBox13.Items.Clear()
                ComboBox13.Items.Add("المحتملة")
                ComboBox13.Items.Add("ملاحظة")
                ComboBox13.Items.Add("إيقاف")
                ComboBox13.SelectedIndex = 0

                ComboBox14.Items.Clear()
                ComboBox14.Items.Add("المحتملة")
                ComboBox14.Items.Add("ملاحظة")
                ComboBox14.Items.Add("إيقاف")
                ComboBox14.SelectedIndex = 0

                ComboBox7.Items.Clear()
                ComboBox7.Items.Add("عادي")
                ComboBox7.Items.Add("جيد")
                ComboBox7.Items.Add("جيد جدا")
                ComboBox7.Items.Add("الخاصة")
                ComboBox7.SelectedIndex = 0

            ' The Japanese branch refills the same four boxes with the same entry counts, and the
            ' level boxes again end at index 0.
            Case "a_japonca"
                XL_COMBO4_ITEM01 = "は小売売上高の請求書を追加します。 "
                XL_COMBO4_ITEM02 = "卸売請求挿入"
                XL_COMBO4_ITEM03 = "は購入請求書を追加します。 "
                XL_COMBO4_ITEM04 = "は購入請求書KdV方程式を追加する含まれるもの "
                XL_COMBO4_ITEM05 = "現在のアカウント残高Ektresiと"
                XL_COMBO4_ITEM06 = "現在のアカウントの詳細Ektresi"
                XL_COMBO4_ITEM07 = "は割賦販売が表示 "
                XL_COMBO4_ITEM08 = "現在のアカウントの収益"
                XL_COMBO4_ITEM09 = "現在のアカウントの支払い（販売）"
                XL_COMBO4_ITEM10 = "受信送金"
                XL_COMBO4_ITEM11 = "送信送金"
                XL_COMBO4_ITEM12 = "ケースコレクション"
                XL_COMBO4_ITEM13 = "現金支払い"
                XL_COMBO4_ITEM14 = "請求書の価格差を考える"
                XL_COMBO4_ITEM15 = "は請求書価格差を受賞 "
                XL_COMBO4_ITEM16 = "サービス提供のための請求"
                XL_COMBO4_ITEM17 = "は請求書サービスを受信 "
                XL_COMBO4_ITEM18 = "プロデューサーの領収書"
                XL_COMBO4_ITEM19 = "経費領収書"
                XL_COMBO4_ITEM20 = "物品の運送"
                XL_COMBO4_ITEM21 = "運送の小売売上高"
                XL_COMBO4_ITEM22 = "運送の卸販売"
                XL_COMBO4_ITEM23 = "売上伝票"
                XL_COMBO4_ITEM24 = "購入時のレシート"
                XL_COMBO4_ITEM25 = "残りの資金の借入れの構成"
                XL_COMBO4_ITEM26 = "Alınan Sipariş"
                XL_COMBO4_ITEM27 = "Verilen Sipariş"

                ComboBox3.Items.Clear()
                ComboBox3.Items.Add("可能性")
                ComboBox3.Items.Add("注")
                ComboBox3.Items.Add("はを停止する")
                ComboBox3.SelectedIndex = 0

                ComboBox13.Items.Clear()
                ComboBox13.Items.Add("可能性")
                ComboBox13.Items.Add("注")
                ComboBox13.Items.Add("はを停止する")
                ComboBox13.SelectedIndex = 0

                ComboBox14.Items.Clear()
                ComboBox14.Items.Add("可能性")
                ComboBox14.Items.Add("注")
                ComboBox14.Items.Add("はを停止する")
                ComboBox14.SelectedIndex = 0

                ComboBox7.Items.Clear()
                ComboBox7.Items.Add("標準")
                ComboBox7.Items.Add("良い")
                ComboBox7.Items.Add("非常に良い")
                ComboBox7.Items.Add("プライベート")
                ComboBox7.SelectedIndex = 0

            Case "a_italyan"
                XL_COMBO4_ITEM01 = "Aggiungi al dettaglio fattura di vendita"
                XL_COMBO4_ITEM02 = "Inserire fatturazione all'ingrosso"
                XL_COMBO4_ITEM03 = "Aggiungi fattura di acquisto"
                XL_COMBO4_ITEM04 = "Aggiungi KDV fattura di acquisto inclusa"
                XL_COMBO4_ITEM05 = "Il saldo corrente dell'account con Ektresi"
                XL_COMBO4_ITEM06 = "Dettagli Conto Corrente Ektresi"
                XL_COMBO4_ITEM07 = "vendite rateali Show"
                XL_COMBO4_ITEM08 = "Entrate conto corrente» "
                XL_COMBO4_ITEM09 = "Account pagamenti correnti (Sales)"
                XL_COMBO4_ITEM10 = "Le rimesse Ricevuto"
                XL_COMBO4_ITEM11 = "rimesse"
                XL_COMBO4_ITEM12 = "Case Collection"
                XL_COMBO4_ITEM13 = "Pagamento in contanti"
                XL_COMBO4_ITEM14 = "Data Fattura differenza di prezzo"
                XL_COMBO4_ITEM15 = "Ricevuto Differenza fattura Price"
                XL_COMBO4_ITEM16 = "fatturazione per i servizi forniti"
                XL_COMBO4_ITEM17 = "Ricevuto Servizio Fattura"
                XL_COMBO4_ITEM18 = "Produttore Receipt"
                XL_COMBO4_ITEM19 = "Expense Receipt"
                XL_COMBO4_ITEM20 = "Vettura delle merci"
                XL_COMBO4_ITEM21 = "vendite al dettaglio di Lettera di Vettura"
                XL_COMBO4_ITEM22 = "vendita all'ingrosso di Lettera di Vettura"
                XL_COMBO4_ITEM23 = "Scontrino"
                XL_COMBO4_ITEM24 = "Acquisto Ricevuta"
                XL_COMBO4_ITEM25 = "Debito residuo Configurazione Finanziamento"
                XL_COMBO4_ITEM26 = "Alınan Sipariş"
                XL_COMBO4_ITEM27 = "Verilen Sipariş"


                ComboBox3.Items.Clear()
                ComboBox3.Items.Add("possibile")
                ComboBox3.Items.Add("Note")
                ComboBox3.Items.Add("Stop")
                ComboBox3.SelectedIndex = 0

                ComboBox13.Items.Clear()
                ComboBox13.Items.Add("possibile")
                ComboBox13.Items.Add("Note")
                ComboBox13.Items.Add("Stop")
                ComboBox13.SelectedIndex = 0

                ComboBox14.Items.Clear()
                ComboBox14.Items.Add("possibile")
                ComboBox14.Items.Add("Note")
                ComboBox14.Items.Add("Stop")
                ComboBox14.SelectedIndex = 0

                ComboBox7.Items.Clear()
                ComboBox7.Items.Add("Normal")
                ComboBox7.Items.Add("Buono")
                ComboBox7.Items.Add("Molto Buono")
                ComboBox7.Items.Add("Private")
                ComboBox7.SelectedIndex = 0


            ' This is the last named language. Any other L_LISAN value passes to Case Else and
            ' gets the Turkish texts.
            Case "a_ispanyol"
                XL_COMBO4_ITEM01 = "Añadir factura de venta al por menor"
                XL_COMBO4_ITEM02 = "Insertar facturación al por mayor"
                XL_COMBO4_ITEM03 = "Agregar Factura de Compra"
                XL_COMBO4_ITEM04 = "Añadir KDV Compra factura, incluido"
                XL_COMBO4_ITEM05 = "El saldo en cuenta corriente con Ektresi"
                XL_COMBO4_ITEM06 = "Detalles de Cuenta Corriente Ektresi"
                XL_COMBO4_ITEM07 = "Ventas a Plazos Show"
                XL_COMBO4_ITEM08 = "Los ingresos en cuenta corriente"
                XL_COMBO4_ITEM09 = "pagos por cuenta corriente (ventas)"
                XL_COMBO4_ITEM10 = "Las remesas recibidas"
                XL_COMBO4_ITEM11 = "Las remesas enviados"
                XL_COMBO4_ITEM12 = "Asunto Colección "
                XL_COMBO4_ITEM13 = "efectivo pago"
                XL_COMBO4_ITEM14 = "Teniendo en cuenta la diferencia de precio de factura"
                XL_COMBO4_ITEM15 = "Recibido diferencia de precio de factura"
                XL_COMBO4_ITEM16 = "La facturación de los servicios prestados"
                XL_COMBO4_ITEM17 = "Recibido factura de servicio"
                XL_COMBO4_ITEM18 = "Productor de recibo"
                XL_COMBO4_ITEM19 = "Gasto de recibo"
                XL_COMBO4_ITEM20 = "Guía de Productos"
                XL_COMBO4_ITEM21 = "Las ventas al por menor de hoja de ruta"
                XL_COMBO4_ITEM22 = "ventas al por mayor de hoja de ruta"
                XL_COMBO4_ITEM23 = "Comprobante de compra"
                XL_COMBO4_ITEM24 = "recibo de compra"
                XL_COMBO4_ITEM25 = "La deuda restante de configuración Financiamiento"
                XL_COMBO4_ITEM26 = "Alınan Sipariş"
                XL_COMBO4_ITEM27 = "Verilen Sipariş"

                ComboBox3.Items.Clear()
                ComboBox3.Items.Add("posible")
                ComboBox3.Items.Add("Nota")
                ComboBox3.Items.Add("Stop")
                ComboBox3.SelectedIndex = 0

                ComboBox13.Items.Clear()
                ComboBox13.Items.Add("posible")
                ComboBox13.Items.Add("Nota")
                ComboBox13.Items.Add("Stop")
                ComboBox13.SelectedIndex = 0

                ComboBox14.Items.Clear()
                ComboBox14.Items.Add("posible")
                ComboBox14.Items.Add("Nota")
                ComboBox14.Items.Add("Stop")
                ComboBox14.SelectedIndex = 0

                ComboBox7.Items.Clear()
                ComboBox7.Items.Add("Normal")
                ComboBox7.Items.Add("Bueno")
                ComboBox7.Items.Add("Muy Bueno")
                ComboBox7.Items.Add("Private")
                ComboBox7.SelectedIndex = 0
            ' Any L_LISAN value not matched above, an empty one included, gets the Turkish texts.
            ' The lists are therefore never left empty and the action variables are never left
            ' unassigned.
            Case Else
                ' This branch assigns the same 27 Turkish texts as a_turkce, one for one. A value
                ' of L_LISAN that matches no case still produces a complete Turkish action list
                ' instead of leftover texts.
                XL_COMBO4_ITEM01 = "Perakende Satış Faturası Ekle"
                XL_COMBO4_ITEM02 = "Toptan Satış Faturası Ekle"
                XL_COMBO4_ITEM03 = "Alış Faturası Ekle"
                XL_COMBO4_ITEM04 = "Alış Faturası Ekle KDV Dahil"
                XL_COMBO4_ITEM05 = "Cari Hesap Ektresi Bakiyeli"
                XL_COMBO4_ITEM06 = "Cari Hesap Ektresi Detaylı"
                XL_COMBO4_ITEM07 = "Taksitli Satışları Göster"
                XL_COMBO4_ITEM08 = "Cari Hesap Tahsilat"
                XL_COMBO4_ITEM09 = "Cari Hesap Ödeme (Satış)"
                XL_COMBO4_ITEM10 = "Alınan Havale"
                XL_COMBO4_ITEM11 = "Gönderilen Havale"
                XL_COMBO4_ITEM12 = "Kasa Tahsilat"
                XL_COMBO4_ITEM13 = "Kasa Ödeme"
                XL_COMBO4_ITEM14 = "Verilen Fiyat Farkı Faturası"
                XL_COMBO4_ITEM15 = "Alınan Fiyat Farkı Faturası"
                XL_COMBO4_ITEM16 = "Verilen Hizmet Faturası"
                XL_COMBO4_ITEM17 = "Alınan Hizmet Faturası"
                XL_COMBO4_ITEM18 = "Müstahsil Makbuzu"
                XL_COMBO4_ITEM19 = "Gider Makbuzu"
                XL_COMBO4_ITEM20 = "Mal Alım İrsaliyesi"
                XL_COMBO4_ITEM21 = "Perakende Satış İrsaliyesi"
                XL_COMBO4_ITEM22 = "Toptan Satış İrsaliyesi"
                XL_COMBO4_ITEM23 = "Satış Fişi"
                XL_COMBO4_ITEM24 = "Alış Fişi"
                XL_COMBO4_ITEM25 = "Kalan Borç Taksit Yapılandırması"
                XL_COMBO4_ITEM26 = "Alınan Sipariş"
                XL_COMBO4_ITEM27 = "Verilen Sipariş"

                ' The level boxes get the Turkish texts here as well, so the level meaning by
                ' index 0 to 2 holds even for an unknown language value.
                ComboBox3.Items.Clear()
                ComboBox3.Items.Add("Mümkün")
                ComboBox3.Items.Add("Uyar")
                ComboBox3.Items.Add("Durdur")
                ComboBox3.SelectedIndex = 0

                ComboBox13.Items.Clear()
                ComboBox13.Items.Add("Mümkün")
                ComboBox13.Items.Add("Uyar")
                ComboBox13.Items.Add("Durdur")
                ComboBox13.SelectedIndex = 0

                ComboBox14.Items.Clear()
                ComboBox14.Items.Add("Mümkün")
                ComboBox14.Items.Add("Uyar")
                ComboBox14.Items.Add("Durdur")
                ComboBox14.SelectedIndex = 0

                ComboBox7.Items.Clear()
                ComboBox7.Items.Add("Normal")
                ComboBox7.Items.Add("İyi")
                ComboBox7.Items.Add("Çok İyi")
                ComboBox7.Items.Add("Özel")
                ComboBox7.SelectedIndex = 0

        End Select

        ' Val reads the leading number of KUL.KOD and returns 0 when there is none. For example,
        ' "42" and "42A" both give 42, while "A42" gives 0, so such a code is checked as user 0.
        ' CLng rounds a fractional result ("2.5" gives 2) and throws OverflowException if the
        ' value is outside the range of Long.
        If Menuye_Yetkili_mi("MenuItem17", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM01)
        ' MenuItem17 gates the sale entries: items 01, 02, 14, 16 and 23. Each line calls
        ' Menuye_Yetkili_mi on its own, so the same menu is checked once for every item it gates.
        If Menuye_Yetkili_mi("MenuItem17", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM02)

        ' MenuItem16 gates the purchase entries: items 03, 04, 15, 17, 18, 19 and 24.
        If Menuye_Yetkili_mi("MenuItem16", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM03)
        ' Val and CLng run again on every line. Nothing in this method assigns KUL.KOD, so every
        ' check receives the same user number. With both MenuItem17 and MenuItem16 allowed, items
        ' 01 to 04 take indices 1 to 4. With only MenuItem16 allowed, items 03 and 04 take indices
        ' 1 and 2.
        If Menuye_Yetkili_mi("MenuItem16", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM04)

        ' The two statement entries have no permission check, so every user sees them whatever
        ' menus they may use.
        ComboBox4.Items.Add(XL_COMBO4_ITEM05)
        ' The index of item 05 depends on the four checks above it: 1, plus 2 if MenuItem17 is
        ' allowed, plus 2 if MenuItem16 is allowed. A user with only MenuItem16 gets items 05 and
        ' 06 at indices 3 and 4. A user with neither menu gets them at indices 1 and 2.
        ComboBox4.Items.Add(XL_COMBO4_ITEM06)

        ' Only MenuItem43 gates the installment list, independent of the sale and purchase menus.
        If Menuye_Yetkili_mi("MenuItem43", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM07)

        ' MenuItem249 gates both account collection and account payment, so a user gets both or
        ' neither.
        If Menuye_Yetkili_mi("MenuItem249", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM08)
        ' With every menu allowed, items 08 and 09 land at indices 8 and 9, because items 01 to 07
        ' all come before them. If only MenuItem43 is denied, they move down to indices 7 and 8.
        If Menuye_Yetkili_mi("MenuItem249", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM09)
        ' MenuItem252 likewise gates incoming and outgoing transfers as a pair.
        If Menuye_Yetkili_mi("MenuItem252", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM10)
        ' Both checks ask about the same menu and user. As long as Menuye_Yetkili_mi answers the
        ' same way for the same arguments, items 10 and 11 appear together and next to each other,
        ' or not at all.
        If Menuye_Yetkili_mi("MenuItem252", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM11)

        ' MenuItem28 gates cash collection and cash payment as a pair.
        If Menuye_Yetkili_mi("MenuItem28", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM12)
        ' The cash pair comes straight after the transfers. With every menu allowed it takes
        ' indices 12 and 13. Denying only MenuItem252 removes two entries before it and moves the
        ' pair to indices 10 and 11.
        If Menuye_Yetkili_mi("MenuItem28", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM13)

        ' Items 14 to 17 alternate between menus. Items 14 and 16 follow MenuItem17 like the other
        ' sale entries, and items 15 and 17 follow MenuItem16 like the purchases. A user allowed
        ' only one of the two menus sees half of this group.
        If Menuye_Yetkili_mi("MenuItem17", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM14)
        ' With every menu allowed, items 14 to 17 fill indices 14 to 17. A user who has MenuItem17
        ' but not MenuItem16 gets items 14 and 16 next to each other, since item 15 is skipped
        ' between them.
        If Menuye_Yetkili_mi("MenuItem16", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM15)
        ' Item 16 uses the same MenuItem17 check as item 14. A user who holds only MenuItem16 gets
        ' items 15 and 17 from this group, and neither 14 nor 16.
        If Menuye_Yetkili_mi("MenuItem17", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM16)
        If Menuye_Yetkili_mi("MenuItem16", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM17)

        ' The producer and expense receipts fall under the purchase menu, MenuItem16, not under a
        ' separate one.
        If Menuye_Yetkili_mi("MenuItem16", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM18)
        ' One run of this method calls Menuye_Yetkili_mi 24 times: 7 times for MenuItem16, 5 times
        ' for MenuItem17 and 12 times for the other menus. Any cost inside that function is paid
        ' once per call.
        If Menuye_Yetkili_mi("MenuItem16", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM19)

        ' Waybills are split across two menus. Goods purchase follows MenuItem14, and both sales
        ' waybills follow MenuItem15.
        If Menuye_Yetkili_mi("MenuItem14", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM20)
        ' MenuItem14 and MenuItem15 gate only the waybill entries in this method. A user can
        ' therefore see the goods purchase waybill without the sales waybills, or the reverse.
        If Menuye_Yetkili_mi("MenuItem15", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM21)
        ' Both sales waybills ask about MenuItem15. With every menu allowed they take indices 21
        ' and 22, right after the purchase waybill at index 20.
        If Menuye_Yetkili_mi("MenuItem15", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM22)

        ' The sales slip follows the sale menu and the purchase slip follows the purchase menu,
        ' matching the split used for invoices.
        If Menuye_Yetkili_mi("MenuItem17", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM23)
        ' This is the last MenuItem16 check. With every menu allowed, the sales slip and purchase
        ' slip take indices 23 and 24, just before the order entries.
        If Menuye_Yetkili_mi("MenuItem16", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM24)
        ' The two order entries each have their own menu, MenuItem12 for item 26 and MenuItem361
        ' for item 27, and are added before item 25.
        If Menuye_Yetkili_mi("MenuItem12", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM26)
        ' With every menu allowed, item 26 lands at index 25 and item 27 at index 26, so from here
        ' on the indices no longer match the item numbers. Denying only MenuItem12 moves item 27
        ' to index 25 and item 25 to index 26.
        If Menuye_Yetkili_mi("MenuItem361", CLng(Val(KUL.KOD))) = True Then ComboBox4.Items.Add(XL_COMBO4_ITEM27)
        ' Item 25 is added last and without a check, so it is always the final entry of ComboBox4.
        ' For example, a user allowed only MenuItem17 gets nine entries: the blank one, 01, 02,
        ' 05, 06, 14, 16, 23 and 25. A user allowed no menu at all gets four: the blank one, 05,
        ' 06 and 25.
        ComboBox4.Items.Add(XL_COMBO4_ITEM25)

    End Sub

End Class
