' Builds one shared table of Czech user-facing texts, indexed by number, plus enums that name some
' of those indices. The texts cover prompts, validation errors, status words, report and chart
' labels, and file-dialog filters. The table is built lazily on the first read of msg and kept in
' msgValue. Assigning msg replaces the whole table; assigning Nothing makes the next read rebuild
' the default table. Callers pick a text by index, either as a literal number or as a value from
' Valid, Menu, Common or Message converted to an integer. Many entries are fragments meant to be
' concatenated around a layer number, file name or value.
Namespace Mess
Module Messages

    ''' <summary>
    ''' Backing store for msg. It stays Nothing until the first Get or a Set, so the table is not
    ''' built until a text is first needed.
    ''' </summary>
    Private msgValue As Array

    ''' <summary>
    ''' Get builds the default table once and returns that same instance on later reads; Set stores
    ''' any array as is, including one of a different length. The property is typed as System.Array,
    ''' so an element is read with GetValue(index) or after a cast to String(). An index outside the
    ''' stored array's bounds throws IndexOutOfRangeException.
    ''' </summary>
    Public Property msg As Array
        Get
            ' Because the test is only for Nothing, setting msg to Nothing is undone on the next
            ' read: the default table is built again and stored.
            If msgValue Is Nothing Then
                msgValue = msg_()
            End If

            ' Returns the stored array reference, not a copy, so writing an element through it
            ' changes the text every later reader sees.
            Return (msgValue)
        End Get
        Set(ByVal Value As Array)
            ' The assigned array is kept without any check, so its length and any Nothing entries
            ' become what every later read sees.
            msgValue = Value
        End Set
    End Property

    ''' <summary>
    ''' Fills a fresh String array and returns it. Indices never assigned here, such as 174, 309 and
    ''' 388 to 400, stay Nothing. VB's &amp; treats Nothing as no text, so concatenating them adds
    ''' nothing, but calling a String method on them throws.
    ''' </summary>
    Private Function msg_() As Array

        ' VB array bounds are upper bounds, so 400 gives 401 slots (0 to 400). A new text needs an
        ' index of at most 400, or a larger bound here.
        Dim msg(400) As String

        ' If any assignment throws, the empty Catch below swallows it, and the array is returned
        ' with only the texts set up to that point.
        Try

            ' Texts 0 to 11 cover closing or switching an unsaved project, a missing project
            ' selection, an invalid working folder, actions blocked while a calculation runs, and
            ' checks on the project name.
            msg(0) = "Projekt není uložen, opravdu chcete zavřít okno?"
            msg(1) = "Projekt není uložen, otevřením jiného projektu dojde ke ztrátě dat."
            msg(2) = "Chcete opravdu otevřít jiný projekt?"
            msg(3) = "Chcete opravdu otevřít jiný projekt?"
            msg(4) = "Nebyl vybrán žádný projekt!"
            msg(5) = "Upozornění: cesta pracovního adresáře není platná - bez ní nelze načíst data uložených projektů! Opravte pracovní adresář v menu 'Možnosti'!!!"
            msg(6) = "Během výpočtu nelze provést tuto akci"
            ' ChrW(167) and ChrW(176) insert the section sign and the degree sign into the lists
            ' of forbidden and allowed characters; vbCrLf splits the message into three lines.
            msg(7) = "Název projektu obsahuje některý ze zakázaných znaků: ?" & ChrW(167) & "|/\*<>" & vbCrLf & "Budou nahrazeny pomlčkou." & vbCrLf & "Povolené znaky jsou: .,()[]{}&%$@!" & ChrW(176) & "C+-_^)="
            msg(8) = "Název projektu nesmí končit mezerou!"
            msg(9) = "Nejprve definujte okrajové podmínky!"
            msg(10) = "Nejprve definujte okrajové podmínky!"
            msg(11) = "Nejprve definujte návrhové okrajové podmínky!"

            ' Texts 12 to 21 cover surface resistances, construction type, number of years,
            ' heating efficiency, layer numbering and thickness, plus advice on low-emissivity
            ' surfaces.
            msg(12) = "Tepelné odpory na obou površích musí být nezáporné číslo! "
            msg(13) = "Není udán typ konstrukce!"
            msg(14) = "Počet let výpočtu musí být větší než nula!"
            msg(15) = "Účinnost topného systému musí být větší než nula!"
            msg(16) = "Vrstvy jsou špatně očíslovány. První vrstva musí být nahoře, druhá pod ní atd. Pokud tomu tak není, špatně očíslované řádky smažte tlačítkem DELETE. Pokud problém přetrvává, došlo zřejmě k chybě v programu - smažte celý projekt (Ctrl+Del) a vytvořte nový. Ke změně pořadí vrstev nepoužívejte číslování, ale přesunujte vrstvy pomocí šipek vpravo od tabulky."
            ' Ends with "č. " so that a layer number can be appended directly after it.
            msg(17) = "Není zadána tloušťka vrstvy č. "
            ' Texts 18/19 and 20/21 are prefix and suffix pairs with the layer number between
            ' them; for layer 3 the message reads msg(18) & 3 & msg(19).
            msg(18) = "Upozornění: pro využití nízké emisivity horního povrchu vrstvy č. "
            msg(19) = " je vhodné nad tuto vrstvu vložit vzduchovou mezeru!"
            msg(20) = "Upozornění: pro využití nízké emisivity dolního povrchu vrstvy č. "
            msg(21) = " je vhodné pod tuto vrstvu vložit vzduchovou mezeru!"

            ' Texts 22 to 35 cover sanity checks on beam spacing and width, consistency between
            ' the insulation filling and the beam height, questions about the sorption setting,
            ' and out-of-range conductivity and diffusion factors.
            msg(22) = "Zadaná  rozteč trámů je nesmyslně malá!"
            msg(23) = "Zadaná  šířka trámu je nesmyslně malá!"
            msg(24) = "Zadaná šířka nebo rozteč trámů je nesmyslná!"
            msg(25) = "Izolace mezi trámy vyplňuje plnou výšku trámů, proto nelze udat typ mezery nad izolací! Typ mezery bude smazán!"
            msg(26) = "Tloušťka izolace mezi trámy je menší než je výška trámů, proto musíte udat typ mezery nad izolací!"
            msg(27) = "Tloušťka izolace mezi trámy nemůže být větší než je výška trámů!"
            ' The pieces joined with & _ form one string, and the spaces at each join are part of
            ' the text, so a doubled space appears where both sides carry one, as before
            ' "Přejete".
            msg(28) = "Upozornění: Na kartě ´Výpočet´ je zaškrtnuta volba ´Uvažovat sorpci´, " & _
                      "ale hustota dřeva nebo hodnota zabudované vlhkosti v trámu je neobvykle nízká. " & _
                      " Přejete si přesto pokračovat?"
            msg(29) = "Není rozumné nastavit nenulovou hodnotu zabudované vlhkosti v krokvi " & _
                      "dokud není  na kartě ´Výpočet´ zaškrtnuta volba ´Uvažovat sorpci´. Chcete uvažovat sorpci?"
            msg(30) = "Upozornění: " & _
                        " hustota trámu  je neobvykle nízká. " & _
                        " Přejete si přesto pokračovat?"

            msg(31) = "Před uložením prosím vyplňte typ izolace mezi trámy."
            msg(32) = "Součinitel tepelné vodivosti izolace mezi trámy je mimo obvyklé meze."
            msg(33) = "Faktor difusního odporu izolace mezi trámy je mimo obvyklé meze."
            msg(34) = "Součinitel tepelné vodivosti trámů je mimo obvyklé meze."
            msg(35) = "Faktor difusního odporu trámů je mimo obvyklé meze."

            ' Texts 36 to 44 repeat the checks of 31 to 35 for the cross-batten layer, plus a
            ' notice that this layer is treated as quasi-homogeneous when sorption is included.
            msg(36) = "Před uložením prosím vyplňte typ izolace v příčném roštu."
            msg(37) = "Rozteč latí nebo šířka latí příčného roštu je nesmyslná!"
            msg(38) = "Rozteč latí příčného roštu je nesmyslně malá!"
            msg(39) = "Šířka latí příčného roštu je nesmyslně malá!"
            msg(40) = "Upozornění:" & vbCrLf & _
                        "Při výpočtu se zahrnutím sorpčních vlastností trámů nelze příčný rošt " & _
                        " uvažovat jako nehomogenní vrstvu. " & _
                        "Příčný rošt se bude při výpočtu bilance vlhkosti uvažovat jako kvazihomogenní vrstva."

            msg(41) = "Součinitel tepelné vodivosti izolace v příčném roštu je mimo obvyklé meze."
            msg(42) = "Faktor difusního odporu izolace v příčném roštu je mimo obvyklé meze."
            msg(43) = "Součinitel tepelné vodivosti příčného roštu je mimo obvyklé meze."
            msg(44) = "Faktor difusního odporu příčného roštu je mimo obvyklé meze."

            ' Texts 45/46, 48/49, 50/51, 52/53 and 54/55 sit around a layer number. Text 45 ends
            ' with "č. " for the number, and 46 is a separate follow-up sentence with no
            ' placeholder.
            msg(45) = "Je zadána  nenulová hodnota relativní zabudované vlhkosti, ale nulová hustota materiálu u vrstvy č. "
            msg(46) = "Opravte hodnotu zabudované vlhkosti nebo hustoty!"
            msg(47) = "Upozornění: Na kartě ´Výpočet´ je zaškrtnuta volba ´Uvažovat sorpci´, " & _
                      "ale hustota  nebo hodnota zabudované vlhkosti sorpčního materiálu je neobvykle nízká. " & _
                      " Přejete si přesto pokračovat?"
            msg(48) = "U sorpčních  materiálů (vrstva č. "
            msg(49) = ") není rozumné nastavit nenulovou hodnotu zabudované vlhkosti " & _
                      "pokud není  na kartě ´Výpočet´ zaškrtnuta volba ´Uvažovat sorpci´. Chcete uvažovat sorpci?"

            ' For layer 4 with both Sd and the diffusion factor filled in, msg(50) & 4 & msg(51)
            ' reads as one sentence asking for only one of the two.
            msg(50) = "U vrstvy č. "
            msg(51) = " zadejte buď ekvivalentní difusní tloušťku Sd nebo faktor difusního odporu - ne obojí."

            msg(52) = "Difusní vlastnosti vrstvy č. "
            msg(53) = " nejsou zadány nebo jsou mimo fyzikální meze."
            msg(54) = "Součinitel tepelné vodivosti vrstvy č. "
            msg(55) = " je mimo obvyklé meze."

            ' Texts 56 to 68 cover the single-beam-layer rule, naming and save notices, and
            ' deletion prompts. Texts 64 and 65 wrap a project name, and the Valid and Common
            ' enums point into this block.
            msg(56) = "Projekt může obsahovat jen jednu vrstvu s trámy!"
            msg(57) = "Nejprve vyplňte název projektu!"
            msg(58) = "Projekt byl uložen do databáze."
            msg(59) = "Nezadali jste rozteč a rozměry krokve!"
            msg(60) = "Nezadali jste rozteč a rozměry příčného roštu!"
            msg(61) = "Během výpočtu nelze provést tuto akci"
            msg(62) = "Upozornění: při uložení projektu dojde ke ztrátě vypočtených hodnot. Opravdu chcete provést tuto operaci?"
            msg(63) = "Není otevřený žádný projekt"
            msg(64) = "Opravdu chcete  projekt "
            msg(65) = " odstranit z databáze projektů???"
            msg(66) = "Přejete si smazat i případné výsledky (protokol a grafy) spočtené pro tento projekt??"
            msg(67) = "Nezdařilo se smazat všechny soubory."
            msg(68) = "Projekt byl odstraněn ze seznamu projektů."

            ' Texts 69 to 72 cover printing and a missing project; 71 and 72 go before and after a
            ' file name.
            msg(69) = "Za běhu programu nelze tisknout."
            msg(70) = "Není otevřen žádný projekt."
            msg(71) = " Soubor"
            msg(72) = " není přístupný nebo neexistuje!!"

            ' ChrW(13) & ChrW(10) is the same CR LF pair as vbCrLf; doubling it leaves an empty
            ' line before the question.
            msg(73) = "Výsledné hodnoty pro tento projekt nejsou spočítány: protokol nebude obsahovat žádné údaje. " & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10) & "Chcete jej přesto vytvořit?"

            msg(74) = "Do zvoleného souboru nelze zapisovat, protože je právě používán jiným programem" & ChrW(13) & ChrW(10) & "(pravděpodobně je otevřen v programu Microsoft Slovo). Zavřete jej a opakujte uložení (stiskem ctrl+P)."

            msg(75) = "V tabulce 'Skladba konstrukce' je jeden řádek prázdný! Smažte jej nebo vyplňte!"

            ' Text 76 is a progress note, and 77 to 79 are the status words named by Menu:
            ' Menu.ZmenaQ is 78, so msg(78) gives "Neuloženo".
            msg(76) = "Vytvářím protokol ..."
            msg(77) = "Nevypočteno"
            msg(78) = "Neuloženo"
            msg(79) = "Připraven"
            msg(80) = "s použitím parotěsné tepelné izolace DAPE"

            ' Texts 81, 84 and 87 are headings for the calculation dimension of U, surface
            ' temperatures and moisture balance. Each heading is followed by one of two
            ' alternative tails that say whether the cross battens counted as homogeneous.
            msg(81) = "Dimenze výpočtu U: "
            msg(82) = " (zateplení v příčných roštech bylo při výpočtu U uvažováno jako stejnorodá " & _
                     " (kvazihomogenní) vrstva)."
            msg(83) = " (zateplení v příčných roštech bylo při výpočtu U uvažováno jako nestejnorodá vrstva)."

            msg(84) = "Dimenze výpočtu povrchových teplot: "
            msg(85) = " (zateplení v příčných roštech bylo při výpočtu povrchových teplot uvažováno " & _
                     "jako stejnorodá (kvazihomogenní) vrstva)."
            msg(86) = " (zateplení v příčných roštech bylo při výpočtu povrchových teplot " & _
                      "uvažováno jako nestejnorodá vrstva)."

            msg(87) = "Dimenze výpočtu bilance vlhkosti: "
            msg(88) = " (zateplení v příčných roštech bylo při výpočtu bilance vlhkosti " & _
                      "uvažováno jako nestejnorodá vrstva)."
            msg(88) = " (zateplení v příčných roštech bylo při výpočtu bilance vlhkosti uvažováno jako" & _
                      " stejnorodá (kvazihomogenní) vrstva). "
            msg(89) = "Nekondenzuje"

            ' Texts 89 to 97 are report remarks: no condensation, whether sorption was considered,
            ' moisture balances not performed per standard, and price totals counting only layers
            ' with a price.
            msg(90) = "Při výpočtu byly uvažovány sorpční vlastnosti dřevěných prvků konstrukce" & _
                      " (s výjimkou latí v příčném roštu)."
            msg(91) = "Při výpočtu nebyly uvažovány sorpční vlastnosti dřevěných prvků konstrukce."
            msg(92) = "Výpočet bilance vlhkosti dle ČSN EN ISO 13788 nebyl proveden."
            msg(93) = " (tj. při "
            msg(94) = "Výpočet potenciálu odparu nebylo možné provést, protože v konstrukci nedochází ke kondenzaci."

            msg(95) = "Výpočet bilance vlhkosti dle ČSN 730540 nebyl proveden."
            msg(96) = "Výpočet bilancí vlhkosti nebyl proveden"

            msg(97) = "Při výpočtu ceny materiálů v konstrukci se berou do úvahy jen vrstvy u kterých je uvedena cena!"

            ' Texts 98 to 100 build one message around a file name; 101 to 107 report the outcome
            ' of creating, saving and opening the detailed report.
            msg(98) = "Do  souboru "
            msg(99) = "nelze zapisovat, protože je právě používán jiným programem (pravděpodobně je otevřen v programu Microsoft Slovo)."
            msg(100) = "Zavřete jej a klikněte na ´OK´."
            msg(101) = "Protokol nemohl být vytvořen, protože je otevřen  starý protokol z jiného výpočtu!!!"
            msg(102) = "Podrobný protokol byl uložen do souboru:"
            msg(103) = "Můžete jej otevřít příkazem Ctrl+P."
            msg(104) = "Podrobný protokol o výpočtu "
            msg(105) = "se nepodařilo otevřít!"
            msg(106) = "Buď soubor neexistuje nebo přípona rtf není asociována s vhodným textovým procesorem (např. Open Office Write, MS Word či WordPad)."
            msg(107) = "Protokol nebyl uložen. Pokud jej chcete ukládat, změňte způsob ukládání v menu Možnosti"

            ' Texts 108 to 119 are chart controls and notices. Entries 112 to 114 carry their own
            ' leading space and single quotes, so they are used with the quotes already included.
            msg(108) = "Animovat graf"
            msg(109) = "Opravdu chcete vymazat graf ???"
            msg(110) = "Číslo vrtvy nelze změnit. Chcete-li změnit pořadí vrstvy použijte šipky v pravo od tabulky."

            msg(111) = "Nebyl vybrán žádný projekt!"
            msg(112) = " 'Současná hodnota nákladů (tis. Kč)'"
            msg(113) = " 'Součet ceny vrstev a současné hodnoty energie spotřebované " & _
                        "na vytápění.'"
            msg(114) = " 'doba užívání (roky)'"

            msg(115) = "Nejprve proveďte výpočet tohoto projektu (F9)!"
            msg(116) = "Datový soubor nebyl nalezen,  proveďte znovu  výpočet projektu"
            msg(117) = "Proces selhal, graf nelze vytvořit!!!!"
            msg(118) = "Vytvářím graf ..."
            msg(119) = "Upozornění: zvolený materiál se v dané tloušťce nevyrábí."

            ' Texts 120 to 129 are form guidance. Texts 127 and 128 tie the sorption option to a
            ' calculation of at most two dimensions, each from the opposite checkbox.
            msg(120) = "Aby bylo možné definovat tepelnou izolaci mezi trámy, " & _
                      "musí být tato vrstva vložena a vybrána v tabulce nahoře."
            msg(121) = "Aby bylo možné definovat příčný rošt s tepelnou izolací, " & _
                      "musí být tato vrstva vložena a vybrána v tabulce nahoře."
            msg(122) = "Zde se zobrazí průběh výpočtu"
            msg(123) = "Litujeme, ale možnost  měnit názvy materiálů je z komerčních důvodů uzamčena."
            msg(124) = "Naposledy vyplněná hodnota je v chybném tvaru! " & _
                       "Zkontrolujte například desetinnou tečku resp. čárku."
            msg(125) = "Nejprve vyberte typ konstrukce!"
            msg(126) = "Po změně typu konstrukce je třeba předefinovat okrajové podmínky!"
            msg(127) = "Pokud chcete provést 3D výpočet, zrušte nejprve zaškrtnutí políčka ´Uvažovat sorpci´." & _
                       " Výpočet s uvažováním  sorpce může být nanejvýš 2D."
            msg(128) = "Pokud chcete provést výpočet se zahrnutím sorpčních vlastností dřevěných prvků kce, " & _
                       "zrušte nejprve zaškrtnutí políčka ´Zateplení v příčném roštu uvažovat jako nestejnorodou vrstvu (3D model)´." & _
                       " Výpočet s uvažováním  sorpce může být nejvýše 2D."
            msg(129) = "Výpis teplotních, tlakových a vlhkostních polí v řezech kolmých na trámy se provádí" & _
                       " jen  při výpočtu dle ČSN EN ISO 13788. Chcete provést výpočet bilance vlhkosti dle této normy? "

            ' Texts 130 and 131 wrap the name of a variable that report creation could not find.
            msg(130) = "Chyba při tvorbě protokolu: proměnná "
            msg(131) = " nebyla nalezena. Výpis bude obsahovat chybu!"

            ' Texts 132 to 144 cover exit confirmations, missing-chart notices and format errors;
            ' 141 and 142 are price units, and 143 and 144 are yes and no.
            msg(132) = "Probíhá výpočet. Opravdu chcete skončit?"
            msg(133) = "Výsledky výpočtu nebyly uloženy a budou ztraceny. Opravdu chcete skončit?"
            msg(134) = "Graf neexistuje. Pravděpodobně ještě nebyl proveden výpočet tohoto projektu nebo " & _
                       "je na formuláři Možnosti zvolena možnost nevytvářet grafy."
            msg(135) = "Graf nelze obnovit! Nejprve proveďte výpočet (F9)!"

            msg(136) = "Výsledné hodnoty pro tento projekt nejsou spočítány: grafy nelze zobrazit"

            msg(137) = " V konstrukci nedochází ke kondenzaci - výpočet pro březen až září nebyl proto proveden."
            msg(138) = "Některý z údajů není vyplněn ve správném formátu."
            msg(139) = "Grafy neexistují. Pravděpodobně ještě nebyl proveden výpočet tohoto projektu nebo " & _
                       "je na formuláři Možnosti zvolena možnost nevytvářet grafy."
            msg(140) = "Během výpočtu nelze provést tuto akci!"
            msg(141) = "Kč/kWh"
            msg(142) = "Kč/MJ"
            msg(143) = "Ano"
            msg(144) = "Ne"

            ' Texts 145 to 153 cover connection, update and help-file messages. Text 148 is
            ' followed by a name and then 149, which opens with "!" to close that sentence; 151
            ' and 152 wrap a help-file name in apostrophes.
            msg(145) = "Připojení k internetu není funkční!"
            msg(146) = "Děkujeme Vám za použití programu "
            msg(147) = "Chcete si nyní prohlédnout webovou presentaci společnosti "
            msg(148) = "Je připravena aktualizace programu "
            msg(149) = "!" & ChrW(13) & ChrW(10) & "Aktualizace se provede při novém spuštění programu. " & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10) & "Zrušit automatické aktualizace lze v menu 'Možnosti'."
            msg(150) = "Chyba v propojení databází byla úspěšně odstraněna. Můžete pokračovat v práci!"
            msg(151) = "Soubor nápovědy '"
            msg(152) = "' nebyl nalezen. Pro jeho dodání kontaktujte dodavatele programu."
            msg(153) = "Soubor nápovědy nelze otevřít, pravděpodobně na Vašem počítači chybí AcrobatReader - použijte instalační CD programu Tectum-Střecha k jeho nainstalování."
            ' Entries 154, 181 and 184 use the FileDialog.Filter format of description|pattern
            ' pairs: 154 is one pair, 181 three and 184 four. Texts 155 to 162 belong to database
            ' import, export and restore.
            msg(154) = "databáze (mdb) |*.mdb"
            msg(155) = "Nelze se připojit k databázi: "
            msg(156) = "Import nové databáze s projekty"
            msg(157) = "Projekty.mdb, Strecha.mdb"
            msg(158) = "Zálohujte současnou databázi!"
            msg(159) = "Databáze nebyla nalezena!"
            msg(160) = "Export současné databáze:"
            msg(161) = "Přejete si obnovit databázi dodávanou s programem?"
            msg(162) = "Před obnovením bude nabídnuta možnost zálohovat současnou databázi."
            msg(163) = ""
            msg(164) = ""

            ' Texts 165 to 173 are checks on the options form; 171 and 172 go before and after the
            ' working-folder path.
            msg(165) = "Selhalo načtení nastavení programu"
            msg(166) = "Není určeno co se má ukládat!"
            msg(167) = "Není vybrán žádný způsob zobrazení!"
            msg(168) = "Není vybrán způsob ukládání!"
            msg(169) = "Není vybrán formát ukládání!"
            msg(170) = "Počet izočar není platné číslo!"
            msg(171) = "Pracovní adresář"
            msg(172) = "neexistuje!"
            msg(173) = "Zvolená cesta k programu wgnuplot_pipes.exe, který je nezbytně nutný pro kreslení grafů není platná! Vyhledejte cestu k programu (případně obnovte jeho instalaci) nebo zrušte ukládání dat (na kartě 'Ukládání dat'). "

            ' Text 175 holds the same request in English and Czech, separated by blank lines.
            msg(175) = "Please, select a valid  language from a dropdown menu!" & ChrW(13) & ChrW(10) & "Default is Czech." & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10) & "Vyberte platný jazyk z rozbalovací nabídky!"
            msg(176) = "Vyberte nebo vytvořte základní složku pro ukládání výstupů tohoto programu:"
            msg(177) = "Nyní bude vytvořena  složka"
            msg(178) = "Najděte program wgnuplot_pipes.exe!"
            ' Texts 177 and 179 surround a folder path to form the notice that a working folder is
            ' being created.
            msg(179) = "jako pracovní adresář pro ukládání výsledků" & ChrW(13) & ChrW(10) & "Pracovní adresář lze kdykoliv později změnit na kartě 'Možnosti'."
            msg(180) = "Vložení obrázku se nezdařilo!"
            msg(181) = "Bitmapové obrázky|*.bmp|JPEG |*.jpg|GIF |*.gif"
            msg(182) = "Vložit obrázek"
            msg(183) = "Uložit jako"
            msg(184) = "Soubory RTF|*.rtf|Textové soubory|*.txt|HTML soubory|*.htm|všechny soubory|*.*"
            msg(185) = "Otevřít soubor"
            ' Texts 186 and 187 end in an opening apostrophe; the project name and any closing
            ' text follow them.
            msg(186) = "Orientační výpočet projektu '"
            msg(187) = "Výpočet projektu '"
            msg(188) = "Hotovo!"
            msg(189) = "Proces tvorby grafů selhal!!!!"
            ' Texts 190 to 223 are calculation checks, and the Message enum names 192 to 223.
            ' Texts 200/201, 220/221 and 222/221 surround a layer number; for layer 5,
            ' msg(Message.I222T) & 5 & msg(Message.I221T) gives the upper-surface emissivity
            ' error.
            msg(190) = "teplotaDole = teplotaNahoře => nelze vypočítat U"
            msg(191) = "Tlouška nebo rozteč  latí je nesmyslně zadána!"
            msg(192) = "Není definována vrstva č."
            msg(193) = "Není zadána tloušťka vrstvy č."
            msg(194) = "Výpočet bude ukončen - nelze zadat dvě vrstvy krokví!"
            msg(195) = "Výpočet bude ukončen - je třeba specifikovat difusní vlastnosti folie při rekonstrukci shora!"
            msg(196) = "Výpočet bude ukončen - zadaná  rozteč krokví je nesmyslně malá!"
            msg(197) = "Výpočet bude ukončen - zadaná  šířka jedné krokve je nesmyslně malá!"
            msg(198) = " Výpočet bude ukončen - šířka nebo rozteč krokví je nesmyslná!"
            msg(199) = " Výpočet bude ukončen - tloušťka izolace mezi krokvemi nemůže být" & _
                       " větší než je výška krokví!"
            msg(200) = "Emisivita dolního povrchu vrstvy č."
            msg(201) = " je mimo fyzikální meze!"

            msg(202) = "chyba v definici kce"

            ' Texts 203 to 206 are four ventilation variants of an air gap; 204 notes that weak
            ' ventilation counts as unventilated in the moisture balance.
            msg(203) = "Nevětraná"
            msg(204) = "Slabě větraná (při bilanci vlhkosti se uvažuje jako nevětraná!)"
            msg(205) = "Silně větraná dovnitř"
            msg(206) = "Silně větraná ven"
            msg(207) = " Výpočet bude ukončen - vzduchová mezera mezi krokvemi nemůže být " & _
                       "nevětraná, jelikož není shora uzavřena - pod krytinou se předpokládá větraná mezera!"
            msg(208) = "Výpočet bude ukončen - není zadán typ vzduchové mezery mezi krokvemi!"
            msg(209) = "Je třeba zvolit typ izolace mezi krokvemi!"
            msg(210) = "Výpočet bude ukončen - program neumožňuje zadat ve dvou vrstvách " & _
                       "s latěmi různou rozteč latí!"
            msg(211) = "Výpočet bude ukončen - zadaná  rozteč latí je nesmyslně malá!"
            msg(212) = "Výpočet bude ukončen - program neumožňuje zadat ve dvou vrstvách " & _
                       "s latěmi různou šířku latí!"
            msg(213) = "Výpočet bude ukončen - zadaná  šířka latí je nesmyslně malá!"
            msg(214) = "Výpočet bude ukončen - je třeba zadat lambdu dřevěného roštu!"
            msg(215) = "Výpočet bude ukončen - je třeba zadat difusní vlastnosti dřevěného roštu!"
            msg(216) = "Je třeba zvolit typ izolace mezi latěmi!"
            msg(217) = "Výpočet bude ukončen - rozteč nebo šířka latí je nesmyslná!"

            msg(218) = "Nelze zadat dvě vzduchové mezery za sebou"
            msg(219) = "Nelze zadat  vzduchovou mezeru jako první ani jako  poslední vrstvu"

            msg(220) = "Emisivita dolního povrchu vrstvy č."
            msg(221) = " je mimo fyzikální meze!"
            msg(222) = "Emisivita horního povrchu vrstvy č."
            msg(223) = "Nejsou zadány difusní vlastnosti vrstvy č."

            ' Texts 224 to 236 are element names for output, missing climate tables, the two
            ' environment names, and Rse/Rsi input errors.
            msg(224) = "fólie RENO"
            msg(225) = "Trám"
            msg(226) = "Izolace mezi krokvemi"
            msg(227) = "Lať"
            msg(228) = "Kvazihomogenní příčný rošt"
            msg(229) = "fatální chyba zadání dimenze výpočtu"
            msg(230) = "Izolace v příčném roštu"

            msg(231) = "Tabulka Klima13788 není vyplněna"
            msg(232) = "Tabulka Klima730540 není vyplněna!"

            msg(233) = "Interiér"
            msg(234) = "Venkovní prostředí"

            msg(235) = "Výpočet bude ukončen - zadání Rse je chybné!"
            msg(236) = "Výpočet bude ukončen - zadání Rsi v okrajových podmínkách je chybné!"

            ' Texts 237 to 251 are report and chart titles and result-file messages. Texts 247 and
            ' 248 form a two-part overwrite question, and 250 precedes a file name.
            msg(237) = "Součinitel prostupu tepla konstrukcí  a tepelný odpor konstrukce:"
            msg(238) = "'Teplota  vnitřního povrchu konstrukce v návrhových podmínkách.'"
            msg(239) = "'Projekt:"
            msg(240) = "'Relativní vlhkost vzduchu na vnitřním povrchu konstrukce  v návrhových podmínkách.'"
            msg(241) = " 'Průmět trámu (hnědě)  resp. latí (žlutě) na vnitřní povrch konstrukce.'"
            msg(242) = " 'z  - vzdálenost od osy latě'"
            msg(243) = " 'z  - vzdálenost od osy latě'"
            msg(244) = " 'Úloha je jednodimenzionální - schéma postrádá smysl!'"
            msg(245) = "Výpočet se ukončí, protože zadaný pracovní adresář neexistuje! Opravte jej na kartě 'Možnosti'!"
            msg(246) = "Výpočet se ukončí, protože zadaná cesta k programu gnuplot není platná! Opravte ji na kartě 'Možnosti'!"

            msg(247) = "Projekt tohoto jména byl již v minulosti vypočten. Chcete přepsat soubory s výsledky?"

            msg(248) = "Pokud ne, klikněte na 'Ne', a projekt přejmenujte nebo uložte pod jiným jménem (menu: Projekt -> Uložit jako)."
            msg(249) = "Výpočet bude ukončen, protože nebylo možné smazat výsledky předchozího výpočtu."
            msg(250) = "Nelze smazat soubor "
            msg(251) = "  Spusťte výpočet znovu."
            ' Texts 252 to 265 are progress log lines. Leading spaces indent them, and 260 and 264
            ' end with vbCrLf so the next line starts fresh. A period number goes before 257, so
            ' "1" & msg(257) begins "1. období", followed by the amount and then 259.
            msg(252) = "   Kondenzace v konstrukci:   "

            msg(253) = "Konstrukce v návrhových podmínkách:  "
            msg(254) = "   Minimální teplota vnitřního povrchu konstrukce:   "
            msg(255) = "   Kritická teplota vniřního povrchu konstrukce:   "
            msg(256) = "   Maximální relativní vlhkost na  vnitřním povrchu konstrukce:   Rh_max = "
            msg(257) = ". období:  kondenzát = "
            msg(258) = "Bilance vlhkosti dle ČSN 730540-4:"
            msg(259) = ", potenciál odparu = "
            msg(260) = "   V 1. ani ve 2. výpočetním období nedochází ke kondenzaci - " & _
                       "ostatní přeskakuji... " & vbCrLf
            ' A year number goes between 261 and 262, followed by the accumulated amount, then 263
            ' and the monthly amount.
            msg(261) = "Bilance vlhkosti dle ČSN EN ISO 13788 (rok č. "
            msg(262) = ": akumulovaná vlhkost = "
            msg(263) = ", zkondenzuje za měsíc = "
            msg(264) = "   V průběhu roku nedochází ke kondenzaci!" & vbCrLf
            msg(265) = "Konec výpočtu!"
            msg(266) = " 'Teplota v řezu konstrukcí (dle EN ISO 13788) na konci "
            msg(267) = " 'Relativní tlak v řezu konstrukcí (dle EN ISO 13788) na konci "
            msg(268) = " 'Vlhkost v řezu konstrukcí (dle EN ISO 13788) na konci výpočtového roku'"
            msg(269) = " 'Vlhkost v řezu konstrukcí (dle EN ISO 13788) na konci "
            msg(270) = " 'x  - souřadnice kolmá na osu trámu (0 = osa trámu)'"
            msg(271) = " 'y  - souřadnice kolmá na povrch  konstrukce (0 = horní povrch)'"
            ' Each colour name is padded with trailing spaces so the dash and the text after it
            ' start at the same column: 15 characters after the apostrophe for every entry from
            ' 272 to 288.
            msg(272) = " 'blankytná m. - "
            msg(273) = " 'námořnická -   "
            msg(274) = " 'žlutá -        "
            msg(275) = " 'tmavě modrá -  "
            msg(276) = " 'světle modrá - "
            msg(277) = " 'tmavě žlutá -  "
            msg(278) = " 'světle žlutá - "
            msg(279) = " 'bílá -         "
            msg(280) = " 'šedá -         "
            msg(281) = " 'béžová -       "
            msg(282) = " 'oranžová -     "
            msg(283) = " 'zelená -       "
            msg(284) = " 'hnědá -        "
            msg(285) = " 'magenta -      "
            msg(286) = " 'lososová -     "
            msg(287) = " 'červená -      "
            msg(288) = " 'růžová -       "
            msg(289) = " 'Schéma řezu konstrukcí s vyznačením diskreditační sítě'"
            msg(290) = " 'Schéma řezu konstrukcí'"
            msg(291) = " 'výpočetní cyklus '"
            msg(292) = " 'Akumulovaná a sorpční vlhkost (kg/m2)'"
            msg(293) = " 'Akumulovaná ( vč. sorpční) vlhkost v konstrukci dle ČSN EN ISO 13788.'"
            msg(294) = " 'Akumulovaná vlhkost (kg/m2)'"
            msg(295) = " 'Akumulovaná vlhkost v konstrukci dle ČSN EN ISO 13788.'"
            msg(296) = " 'Kondenzace/odpar (kg/m2)'"
            msg(297) = " 'číslo výpočtového období'"
            msg(298) = " 'Kondenzace a potenciál odparu dle ČSN 730540'"
            msg(299) = "'Kondenzace'"
            msg(300) = "'Potenciál odparu'"

            ' Texts 301 to 306 are table column headers; a digit followed by ")" is a footnote
            ' marker kept in the header text.
            msg(301) = "Pořadí vrstvy"
            msg(302) = "Materiál vrstvy   1)"
            msg(303) = "hustota  6)"
            msg(304) = "cena  7)"
            msg(305) = "Název projektu"
            msg(306) = "Datum vytvoření"

            ' Texts 307 to 318 are checks and labels for the outer environment and climate inputs:
            ' altitude, design temperature, and heating-season length and temperature.
            msg(307) = "Je třeba specifikovat prostředí na venkovní straně konstrukce."
            msg(308) = "Na vnější straně konstrukce může být větraná mezera (například v případě střešní konstrukce nebo předsazeného pláště před fasádou), " & _
                   "venkovní prostředí nebo zemina."
            msg(310) = "Nejprve definujte typ konstrukce!"
            msg(311) = "Formulář projektu: "
            msg(312) = "Čekejte..."
            msg(313) = "Nezadali jste nadmořskou výšku lokality!"
            msg(314) = "Není definována návrhová venkovní teplota!"
            msg(315) = "Nezadali jste průmernou teplotu v otopném období!"
            msg(316) = "poznámka"
            msg(317) = "Klepnutím myší na řádek vyberte materiál:"
            msg(318) = "Nezadali jste délku  otopného období!"

            ' Texts 319 to 329 are the choices for the outer side. Where a choice adds to Re, the
            ' bracket states the added resistance with a decimal comma, for example 0,06 for space
            ' under a leaky covering.
            msg(319) = "Venkovní prostředí"
            msg(320) = "Větraná vzduchová vrstva (Re=Ri)"
            msg(321) = "Podstřešní prostor pod netěsnou krytinou (Re=Re+0,06)"
            msg(322) = "Podstřešní prostor pod těsnou krytinou a podbitím (Re=Re+0,2)"
            msg(323) = "Podstřešní prostor pod těsnou krytinou a podbitím s reflexní vrstvou (Re=Re+0,3)"
            msg(324) = "Nevytápěný prostor (Re=Re+0,49)"
            msg(325) = "Zemina pod podlahou v úrovni terénu"
            msg(326) = "Zemina pod podlahou v suterénu"
            msg(327) = "Zemina u svislé stěny do hloubky 1 m"
            msg(328) = "Zemina u svislé stěny v hloubce 1 - 2 m"
            msg(329) = "Zemina u svislé stěny v hloubce 2 - 3 m"
            msg(330) = "Chviličku vyčkejte, probíhá načítání klimatických údajů ze souboru ...ClimaWizzard.xls"
            msg(331) = ""
            ' Texts 332 to 334 and 335 to 337 each form one question when joined with the values,
            ' as msg(332) & old & msg(333) & new & msg(334). Texts 332 and 333 end with "Rse="
            ' (and 335 and 336 with "Rsi="), so the number follows directly.
            msg(332) = "Na kartě 'Okrajové podmínky' je uvedena hodnota odporu při přestupu tepla na venkovní " & _
                        "straně konstrukce (pro výpočet šíření tepla) Rse="
            msg(333) = ". Podle zpřesněného výpočtu s použitím emisivity, nadmořské výšky a teploty exteriéru " & _
                       "je hodnota Rse="
            msg(334) = ". Přejete si Rse na kartě 'Okrajové podmínky' upravit na novou hodnotu " & _
                       "(nová hodnota může být v rozporu s hodnotou doporučenou  ČSN 730540)?"

            msg(335) = "Na kartě 'Okrajové podmínky' je uvedena hodnota odporu při přestupu tepla na vnitřní " & _
                        "straně konstrukce (pro výpočet šíření tepla) Rsi="
            msg(336) = ". Podle zpřesněného výpočtu s použitím emisivity  vnitřního povrchu " & _
                       "a teploty interiéru je hodnota Rsi="
            msg(337) = ". Přejete si Rsi na kartě 'Okrajové podmínky' upravit na novou hodnotu " & _
                       "(nová hodnota může být v rozporu s hodnotou doporučenou  ČSN 730540)?"

            ' Texts 338 to 340 are soil kinds; 341 to 348 are checks on floor perimeter and area,
            ' altitude, outer environment, the layer table and surface emissivity.
            msg(338) = "Hlíny a jíly"
            msg(339) = "Písky a štěrky"
            msg(340) = "Kompaktní skála"
            msg(341) = "Poměr obvodu podlahy k její ploše je podivně veliký! " & _
                       "Zkontrolujte hodnoty zadané na kartě 'Doplňkové údaje'!"

            msg(342) = " (dtto se započtením vlivu zeminy pod podlahou)"

            msg(343) = "Nezadali jste plochu podlahy nebo je zadaná hodnota nesmyslně malá či v nesprávném formátu!"
            msg(344) = "Nezadali jste obvod podlahy nebo je zadaná hodnota nesmyslně malá či v nesprávném formátu! " & _
                       "Zadává se aktivní obvod, tj. obvod ve styku s venkovním prostředím."
            msg(345) = "Nadmořská výška není vyplněna ve správném formátu, nelze provést kontrolu " & _
                       "součinitele přestupu na venkovním povrchu!"
            msg(346) = "Není definován typ prostředí na venkovní straně konstrukce, nelze provést " & _
                       "kontrolu součinitele přestupu na venkovním povrchu!"
            msg(347) = "Ve vstupní tabulce musí být definována alespoň jedna vrstva!"
            msg(348) = "Emisivita povrchu konstrukce není vyplněna ve správném formátu!"

            ' Texts 349 to 353 are column headers; 350 is assigned the same text twice.
            msg(349) = "Měsíc"
            msg(350) = "Číslo měsíce"
            msg(350) = "Číslo měsíce"

            msg(351) = "Počet dní"
            msg(352) = "Číslo období"

            msg(353) = "Název projektu"

            ' Month names come in pairs, nominative then genitive: month m (1 to 12) is at 352 +
            ' 2m and its genitive at 353 + 2m. For m = 3 that gives 358 "Březen" and 359 "března".
            msg(354) = "Leden"
            msg(355) = "ledna"
            msg(356) = "Únor"
            msg(357) = "února"
            msg(358) = "Březen"
            msg(359) = "března"
            msg(360) = "Duben"
            msg(361) = "dubna"
            msg(362) = "Květen"
            msg(363) = "května"
            msg(364) = "Červen"
            msg(365) = "června"
            msg(366) = "Červenec"
            msg(367) = "července"
            msg(368) = "Srpen"
            msg(369) = "srpna"
            msg(370) = "Září"
            msg(371) = "září"
            msg(372) = "Říjen"
            msg(373) = "října"
            msg(374) = "Listopad"
            msg(375) = "listopadu"
            msg(376) = "Prosinec"
            msg(377) = "prosince"

            msg(378) = "http://www.tectum.example"
            ' Text 379 is a unit suffix with its own leading space, appended after a number.
            msg(379) = " (kg/měsíc m2)"

            ' Texts 380 to 384 are construction orientations; 383 and 384 differ only in which
            ' side the first table layer faces.
            msg(380) = "Šikmá (do 45°) - tepelný tok zdola nahoru (střecha, strop)"
            msg(381) = "Vodorovná - tepelný tok zdola nahoru (střecha, strop)"
            msg(382) = "Vodorovná - tepelný tok shora dolů  (podlaha, strop)"
            msg(383) = "Svislá (1. vrstva v tabulce směřuje do interieru)"
            msg(384) = "Svislá (1. vrstva v tabulce směřuje do exterieru)"

            ' Texts 385 to 387 are the last ones assigned; indices 388 to 400 stay Nothing.
            msg(385) = "Nezadali jste plochu konstrukce!"
            msg(386) = "Pozor: projekt není uložen!"
            msg(387) = "Nejprve uložte projekt!"

            ' This is the normal exit, after every assignment above has run.
            Return (msg)

        Catch ex As Exception
        End Try
        ' Reached only when an assignment threw. The partly filled array is not Nothing, so the
        ' Get stores it and does not rebuild it on later reads.
        Return (msg)
    End Function

    ''' <summary>
    ''' Checks and questions of the project form; each value is the index of its text in msg.
    ''' </summary>
    Public Enum Valid
        ''' <summary>
        ''' An enum value becomes an index with CInt; EmptyRoztecKrokvi gives msg(59), the notice
        ''' about missing rafter spacing and dimensions.
        ''' </summary>
        EmptyRoztecKrokvi = 59
        EmptyRoztecLati = 60
        VypocetJeVeStavuBehu = 61
        ChceteVypocetUlozit = 62
        ProjektNelzeSmazat = 63
        SmazatProjektSOpravnenim = 64
        SmazatProjektOpravneno = 65
        VymazatAdresar = 66
        NemozneVymazatAdresar = 67
    End Enum

    ''' <summary>
    ''' States of the project shown in txtStav: ZmenaQ "Neuloženo" (changed, not saved),
    ''' NutnoUlozitQ "Nevypočteno" (saved, results not computed yet; red), Ulozeno "Připraven"
    ''' (just loaded).
    ''' </summary>
    Public Enum Menu
        ''' <summary>
        ''' The numbers here decide which word is shown, so changing one changes the status text
        ''' without touching msg_.
        ''' </summary>
        NutnoUlozitQ = 77
        ZmenaQ = 78
        Ulozeno = 79
    End Enum

    ''' <summary>
    ''' Notices shared by several forms; the value is the index of the text in msg.
    ''' </summary>
    Public Enum Common
        ''' <summary>
        ''' Index 68 is the notice that a project was removed from the project list.
        ''' </summary>
        ZaznamSmazanInfo = 68
    End Enum

End Module

''' <summary>
''' Messages of the calculation by number: I###T is msg(###) (the comment at each use repeats
''' the text).
''' </summary>
Public Enum Message
        ''' <summary>
        ''' Each member's number is the index it reads, so msg(CInt(Message.I207T)) is text 207.
        ''' Texts 194 and 211 have no member here and are reached only by their number.
        ''' </summary>
        I192T = 192
        I193T = 193
        I195T = 195
        I196T = 196
        I197T = 197
        I198T = 198
        I199T = 199
        I200T = 200
        I201T = 201
        I202T = 202
        I203T = 203
        I204T = 204
        I205T = 205
        I206T = 206
        I207T = 207
        I208T = 208
        I209T = 209
        I210T = 210
        I212T = 212
        I213T = 213
        I214T = 214
        I215T = 215
        I216T = 216
        I217T = 217
        I218T = 218
        I219T = 219
        I220T = 220
        I221T = 221
        I222T = 222
        I223T = 223
End Enum
End Namespace
