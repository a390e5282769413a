' Turns hex-dump icon sources into masked .pic files, loads those files into the memory images
' gbytMcuFlash and gbytMcuFlash_Extern, wraps an encoding routine in a round-trip check, and
' writes Russian menu labels into the image. IconToDat_SetAddr makes two passes over one folder.
' First, each suitably named .c file is masked byte by byte with a rolling key taken from
' gbytSecretCodeData and two counters, written out as a .pic and deleted. Then each suitably named
' .pic, including the ones just written, is unmasked into the image at the address given by its
' name. CharString_Hz1616Asc0816 picks one of four 256-entry label tables by gi_RADIO_MODEL and
' gbytRadioIdLow_Cfg and converts each label to one-byte codes using the module-level letter
' tables and their first-code constants.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.IO.Ports
Imports NationalInstruments.NI4882
Imports System.Resources.ResourceManager

Partial Module modRwCom

    ''' <summary>
    ''' Both passes join strFilePath directly to each name in gstrDirSuffixFileName, and a name only
    ''' qualifies when it starts with "0x" and has "_" as its 11th character, as in
    ''' "0x00001000_a.c". The .pic pass runs after the .c pass, so a source converted in this call
    ''' is also loaded in this call. The function has no error handler: a failed read, hex parse or
    ''' write raises to the caller, and reaching the end always returns True.
    ''' </summary>
    Public Function IconToDat_SetAddr(ByVal strFilePath As String) As Boolean
        '------------------------------------------------------------------------------------------------------------------------------------
        GetDirSuffixFileName(strFilePath, ".c")
        '-------------------------------------
        If (gstrDirSuffixFileName.Count >= 1) Then
            '------------------------------------------
            Dim i As Integer
            '------------------------------------------
            Dim intLineNum As Integer
            '------------------------------------------
            Dim j As Integer
            Dim k As Integer
            Dim intRealDataAddr As Integer
            Dim intRealDataCnt As Integer
            '------------------------------------------
            Dim strMHexLine As String
            ' Receives two hex digits cut from one five-character field of a data line; the
            ' neighbouring declarations are not read in this pass.
            Dim strHexCode As String
            '------------------------------------------
            Dim bytCodeCryptogramIxA As Byte
            ' The three key positions. A indexes gbytSecretCodeData, B and C are XORed in as plain
            ' values, and all three are reset for every file, so masking always starts from the
            ' same point of the key.
            Dim bytCodeCryptogramIxB As Byte
            Dim bytCodeCryptogramIxC As Byte
            '------------------------------------------------
            Dim strHexDataLine As String
            ' A Byte keeps each XOR result in 0 to 255, and a field has at most two hex digits, so
            ' CByte never receives more than &HFF.
            Dim bytHexData As Byte
            '------------------------------------------------------------------------------------------------------------------------------------
            For i = 0 To gstrDirSuffixFileName.Count - 1 Step 1
                '-------------------------------------
                If (gstrDirSuffixFileName(i) <> vbNullString And Mid$(gstrDirSuffixFileName(i), 1, 2) = "0x" And Mid$(gstrDirSuffixFileName(i), 11, 1) = "_") Then
                    '------------------------------------------------------------------------------------------------------------------------------------
                    Dim strLine() As String = Split(My.Computer.FileSystem.ReadAllText(strFilePath & gstrDirSuffixFileName(i), System.Text.Encoding.UTF8), Constants.vbLf)
                    '------------------------------------------------------------------------------------------------------------------------------------
                    bytCodeCryptogramIxA = 0 : bytCodeCryptogramIxB = 163 : bytCodeCryptogramIxC = 41
                    '------------------------------------------------------------------------------------------------------------------------------------
                    For intLineNum = 1 To strLine.Count - 1 Step 1
                        strMHexLine = strLine(intLineNum) & vbNullString
                        '----------------------------------------
                        strHexDataLine = "0x"
                        '----------------------------------------
                        If (strMHexLine.Length > 20 * 4 Or Mid$(strMHexLine, 1, 2) = "0x") Then
                            '---------------------------------------
                            For j = 0 To 16 - 1 Step 1
                                ' Each field is five characters wide ("0x1A,"), so field j takes
                                ' characters 3 + j × 5 and the one after it. For "0x1A,0x2B" field
                                ' 0 gives "1A" and field 1 gives "2B". A field beyond the end of a
                                ' short line trims to "" and is skipped, so it neither adds output
                                ' nor moves the key.
                                strHexCode = Trim(Mid$(strMHexLine, 3 + j * 5, 2))
                                '---------------------------
                                If (strHexCode <> vbNullString) Then
                                    ' Val with the "&H" prefix reads the two characters as
                                    ' hexadecimal; characters that are not hex digits make Val
                                    ' return 0 rather than raise an error.
                                    bytHexData = CByte(Val("&H" & strHexCode))
                                    ' The byte is XORed with gbytSecretCodeData at position A,
                                    ' then with the counter values B and C. XOR is its own inverse
                                    ' and its order does not matter, so the load pass gets the
                                    ' original byte back by applying the same three values in
                                    ' reverse order. This works only because both passes start the
                                    ' counters at the same values and advance them once per stored
                                    ' byte.
                                    bytHexData = bytHexData Xor gbytSecretCodeData(bytCodeCryptogramIxA)
                                    bytHexData = bytHexData Xor bytCodeCryptogramIxB
                                    bytHexData = bytHexData Xor bytCodeCryptogramIxC
                                    ' The key advances only after a non-empty field, so its
                                    ' position always equals the number of bytes already handled
                                    ' in this file, across line breaks. The explicit wrap tests
                                    ' are needed because VB checks Byte arithmetic, and adding 1
                                    ' to 255 would raise an overflow instead of wrapping.
                                    If bytCodeCryptogramIxA = 255 Then bytCodeCryptogramIxA = 0 Else bytCodeCryptogramIxA = bytCodeCryptogramIxA + 1
                                    ' B counts up from 163 and wraps from 255 to 0 on its 93rd
                                    ' step, while A wraps on its 256th step, so the two counters
                                    ' drift apart as they cycle.
                                    If bytCodeCryptogramIxB = 255 Then bytCodeCryptogramIxB = 0 Else bytCodeCryptogramIxB = bytCodeCryptogramIxB + 1
                                    ' C counts down from 41 and wraps from 0 to 255 on its 42nd
                                    ' step. For the first three bytes of a file, (A, B, C) is (0,
                                    ' 163, 41), then (1, 164, 40), then (2, 165, 39).
                                    If bytCodeCryptogramIxC = 0 Then bytCodeCryptogramIxC = 255 Else bytCodeCryptogramIxC = bytCodeCryptogramIxC - 1
                                    '------------------------------------------------------------------------------------------------------------------------------------
                                    strHexDataLine = strHexDataLine & HexFormat(bytHexData)
                                    '----------------------------------
                                    If j < 16 - 1 Then strHexDataLine = strHexDataLine & ",0x"
                                    '----------------------------------
                                End If
                                '----------------------------------
                            Next
                            '---------------------------------------
                            strLine(intLineNum) = strHexDataLine
                            '---------------------------------------
                        End If
                    Next
                    '------------------------------------------------------------------------------------------------------------------------------------
                    Dim strStorePath As String = strFilePath & gstrDirSuffixFileName(i)
                    '----------------------------------------
                    File.Delete(strStorePath)
                    '----------------------------------------
                    strStorePath = Mid$(strStorePath, 1, strStorePath.Length - 2) & ".pic"
                    '----------------------------------------
                    Dim swFromFile As New StreamWriter(strStorePath, False, System.Text.Encoding.UTF8, 512)
                    '----------------------------------------
                    For intLineNum = 1 To strLine.Count - 1 Step 1
                        ' Every line that started with "0x" was rewritten, and every rewritten
                        ' line starts with "0x", so only converted data lines reach the .pic. The
                        ' .pic path is the .c path with its last two characters replaced, so
                        ' "0x00001000_a.c" becomes "0x00001000_a.pic". The .c file is deleted
                        ' before the .pic is created.
                        If Mid$(strLine(intLineNum), 1, 2) = "0x" Then
                            swFromFile.WriteLine(strLine(intLineNum))
                            ' Flushing after every line sends each line through the 512-character
                            ' buffer as soon as it is written, and Close at the end releases the
                            ' file.
                            swFromFile.Flush()
                        End If
                    Next
                    '----------------------------------------
                    swFromFile.Close()
                    swFromFile = Nothing
                    '----------------------------------------
                End If
                '-------------------------------------
            Next
        End If
        '-------------------------------------
        GetDirSuffixFileName(strFilePath, ".pic")
        ' This listing is taken after the .c pass has finished, so it sees .pic files that already
        ' existed as well as those just written. It also replaces the shared name list that the .c
        ' pass used.
        If (gstrDirSuffixFileName.Count >= 1) Then
            '------------------------------------------
            Dim i As Integer
            '------------------------------------------
            Dim intLineNum As Integer
            '------------------------------------------
            Dim j As Integer
            Dim k As Integer
            Dim intRealDataAddr As Integer
            Dim intRealDataAddr0 As Integer
            Dim intRealDataCnt As Integer
            '------------------------------------------
            Dim strMHexLine As String
            Dim strHexCode As String
            '------------------------------------------
            Dim bytCodeCryptogramIxA As Byte
            Dim bytCodeCryptogramIxB As Byte
            Dim bytCodeCryptogramIxC As Byte
            '------------------------------------------------
            Dim strHexDataLine As String
            Dim bytHexData As Byte
            '------------------------------------------------------------------------------------------------------------------------------------
            For i = 0 To gstrDirSuffixFileName.Count - 1 Step 1
                '-------------------------------------
                If (gstrDirSuffixFileName(i) <> vbNullString And Mid$(gstrDirSuffixFileName(i), 1, 2) = "0x" And Mid$(gstrDirSuffixFileName(i), 11, 1) = "_") Then
                    '------------------------------------------------------------------------------------------------------------------------------------
                    Dim strLine() As String = Split(My.Computer.FileSystem.ReadAllText(strFilePath & gstrDirSuffixFileName(i), System.Text.Encoding.UTF8), Constants.vbLf)
                    '------------------------------------------------------------------------------------------------------------------------------------
                    bytCodeCryptogramIxA = 0 : bytCodeCryptogramIxB = 163 : bytCodeCryptogramIxC = 41
                    '----------------------------------------
                    intRealDataAddr = CInt("&H" & Mid$(gstrDirSuffixFileName(i), 3, 8))
                    ' The load address is the eight hex digits after "0x" in the name, so
                    ' "0x00001000_a.pic" loads from &H1000. The start is kept here because
                    ' intRealDataAddr moves on with every byte. After the file, the end is rounded
                    ' up to a multiple of 256 and the range start to end − 1 goes to
                    ' RdWrGrpAddrOp_SetAddr. For example, 300 bytes from &H1000 end at &H112C,
                    ' which rounds to &H1200 and gives &H1000–&H11FF; exactly 256 bytes give
                    ' &H1000–&H10FF. A file with no bytes at an aligned address makes no call.
                    intRealDataAddr0 = intRealDataAddr
                    '------------------------------------------------------------------------------------------------------------------------------------
                    For intLineNum = 0 To strLine.Count - 1 Step 1
                        strMHexLine = strLine(intLineNum) & "                                                                                           "
                        '----------------------------------------
                        For j = 0 To 16 - 1 Step 1
                            strHexCode = Trim(Mid$(strMHexLine, 3 + j * 5, 2))
                            '---------------------------
                            If (strHexCode <> vbNullString) Then
                                ' Parses the field in the same way as the masking pass, so a field
                                ' that is not hex reads as 0.
                                bytHexData = CByte(Val("&H" & strHexCode))
                                '----------------------------------
                                bytHexData = bytHexData Xor bytCodeCryptogramIxC
                                ' The same three values as the masking pass, applied in reverse.
                                ' For the first byte of a file these are 41, 163 and
                                ' gbytSecretCodeData(0), so a byte stored as b Xor S(0) Xor 163
                                ' Xor 41 comes back as b.
                                bytHexData = bytHexData Xor bytCodeCryptogramIxB
                                bytHexData = bytHexData Xor gbytSecretCodeData(bytCodeCryptogramIxA)
                                '----------------------------------
                                If intRealDataAddr < &H440000 Then
                                    ' Addresses below &H440000 go to gbytMcuFlash and the rest to
                                    ' gbytMcuFlash_Extern. Both arrays are indexed by the full
                                    ' address, not by an offset from &H440000, so a file whose
                                    ' range crosses that boundary is split between the two arrays.
                                    gbytMcuFlash(intRealDataAddr) = bytHexData
                                Else
                                    gbytMcuFlash_Extern(intRealDataAddr) = bytHexData
                                End If
                                ' The address moves only for stored bytes, so a file's bytes land
                                ' contiguously from its start address however they are spread
                                ' across lines.
                                intRealDataAddr = intRealDataAddr + 1
                                '----------------------------------
                                If bytCodeCryptogramIxA = 255 Then bytCodeCryptogramIxA = 0 Else bytCodeCryptogramIxA = bytCodeCryptogramIxA + 1
                                If bytCodeCryptogramIxB = 255 Then bytCodeCryptogramIxB = 0 Else bytCodeCryptogramIxB = bytCodeCryptogramIxB + 1
                                ' The counters step exactly as in the masking pass; changing the
                                ' step or the wrap in only one of the two passes would make every
                                ' loaded byte after that point wrong.
                                If bytCodeCryptogramIxC = 0 Then bytCodeCryptogramIxC = 255 Else bytCodeCryptogramIxC = bytCodeCryptogramIxC - 1
                                '------------------------------------------------------------------------------------------------------------------------------------
                            End If
                            '----------------------------------
                        Next
                        '----------------------------------------
                    Next
                    '----------------------------------------
                    If (intRealDataAddr Mod 256 <> 0) Then intRealDataAddr = (intRealDataAddr \ 256 + 1) * 256
                    '----------------------------------------
                    intRealDataCnt = intRealDataAddr - 1
                    '----------------------------------------
                    If (intRealDataCnt > intRealDataAddr0) Then RdWrGrpAddrOp_SetAddr(intRealDataAddr0, intRealDataCnt)
                End If
                '-------------------------------------
            Next
        End If
        '-------------------------------------
        Return True
    End Function

    ''' <summary>
    ''' Encodes strRawSeq with RwCodeEnc and keeps the result only once RwCodeDec turns it back into
    ''' exactly the input, trying at most 1500 times. If no attempt round-trips, the result of the
    ''' last attempt is returned without further checking. Empty input returns "" without calling
    ''' either routine.
    ''' </summary>
    Public Function RawStrSeqToEncStrSeq(ByVal strRawSeq As String) As String
        Dim strEncSeq As String
        Dim strDecRawSeq As String
        Dim intSearchCnt As Integer
        ' The attempt counter starts at 0 and is tested after each attempt, so at least one and at
        ' most 1500 encodings are made.
        intSearchCnt = 0
        If Len(strRawSeq) >= 1 Then
            '----------------------------------------
            Do
                '----------------------------------------
                strEncSeq = RwCodeEnc(strRawSeq)
                ' Each attempt checks the whole round trip. Because this is a Do ... Loop While,
                ' the body runs once before the condition is first tested.
                strDecRawSeq = RwCodeDec(strEncSeq)
                '----------------------------------------
                intSearchCnt = intSearchCnt + 1
                '----------------------------------------
            Loop While strDecRawSeq <> strRawSeq And intSearchCnt < 1500
            '----------------------------------------
            RawStrSeqToEncStrSeq = strEncSeq
            '----------------------------------------
        Else
            '----------------------------------------
            RawStrSeqToEncStrSeq = ""
            '----------------------------------------
        End If
    End Function

    ''' <summary>
    ''' Code of а, the first lowercase letter. Letter L of arrgstrRussianLowerLetters is stored as
    ''' &amp;H80 + L, so ё (index 6) is &amp;H86 and я (index 32) is &amp;HA0.
    ''' </summary>
    Public Const RUSSIAN_LOWERCASE_LETTERS_CODE_FIR As Integer = &H80
    ''' <summary>
    ''' Code of А. The capitals continue straight after the lowercase range, so Ё (index 6) is
    ''' &amp;HA7 and Я (index 32) is &amp;HC1.
    ''' </summary>
    Public Const RUSSIAN_CAPITAL_LETTERS_CODE_FIR As Integer = &HA1
    ''' <summary>
    ''' 33 letters in alphabetical order, with ё after е. A letter's index is its offset from
    ''' RUSSIAN_LOWERCASE_LETTERS_CODE_FIR, so inserting or reordering entries would change the code
    ''' of every letter after that point.
    ''' </summary>
    Public arrgstrRussianLowerLetters As String() = {"а", "б", "в", "г", "д", "е", "ё", "ж", "з", "и", "й", "к", "л", "м", "н", "о", "п", "р", "с", "т", "у", "ф", "х", "ц", "ч", "ш", "щ", "ъ", "ы", "ь", "э", "ю", "я"}
    ''' <summary>
    ''' Must keep the same order and the same 33 entries as the lowercase table, so that each
    ''' capital sits at the same offset from RUSSIAN_CAPITAL_LETTERS_CODE_FIR and the range ends at
    ''' &amp;HC1.
    ''' </summary>
    Public arrgstrRussianCapitalLetters As String() = {"А", "Б", "В", "Г", "Д", "Е", "Ё", "Ж", "З", "И", "Й", "К", "Л", "М", "Н", "О", "П", "Р", "С", "Т", "У", "Ф", "Х", "Ц", "Ч", "Ш", "Щ", "Ъ", "Ы", "Ь", "Э", "Ю", "Я"}
    ''' <summary>
    ''' Default table of 256 labels, indexed 0 to 255 by record. Each entry begins with its index
    ''' padded to three characters plus "_" ("0  _", "10 _", "100_"), and only the text from
    ''' character 5 onward is written to the image, so every prefix must stay four characters wide.
    ''' </summary>
    Public arrgstrRussianMenuName_Def As String() = {"0  _Напр.бат.", "1  _Мощность", "2  _Информация", "3  _Парам. системы", "4  _Парам. канала", "5  _Радио", "6  _Блок.клавиш", "7  _Время огр.ПРД", "8  _Уровень ШПД", "9  _Ширина полосы", "10 _Звук клавиш", "11 _CTCSS ПРМ", "12 _CTCSS ПРД", "13 _Сканирование", "14 _Двойной ПРМ", "15 _Реж.экономии", "16 _Имя канала", "17 _Частот.шаг", "18 _Направл.смещ.", "19 _Смещ.частоты", "20 _Реверс частот", "21 _Авто выкл.", "22 _Старт.звук", "23 _Приор.ПРД", "24 _Отобр. ANI", "25 _Запуск DTMF", "26 _Порог VOX", "27 _Сохр.канала", "28 _Удал.канала", "29 _Список скан", "30 _Звук окон.ПРД", "31 _Язык голоса", "32 _Старт.дисп", "33 _Ночн.режим", "34 _Блокир. занято", "35 _Сброс", "36 _Язык Меню", "37 _Откл.", "38 _Вкл.", "39 _Низкая", "40 _Средняя", "41 _Высокая", "42 _Узкая", "43 _Широкая", "44 _Нет", "45 _-", "46 _+", "47 _Автоматич.", "48 _Группа А", "49 _Группа Б", "50 _Начале ПРД", "51 _После ПРД", "52 _Нач/Посл ПРД", "53 _Удал", "54 _Добав", "55 _Русский", "56 _Английский", "57 _Изображение", "58 _Напр.батареи", "59 _Информация", "60 _Несущ. частота", "61 _Субфон. несоотв.", "62 _Соглас. субфона", "63 _Сброс VFO", "64 _Полный", "65 _VOX", "66 _Подсветка дисп.", "67 _Пароль вкл.", "68 _0", "69 _1", "70 _2", "71 _3", "72 _4", "73 _5", "74 _6", "75 _7", "76 _8", "77 _9", "78 _10", "79 _Авто 5с", "80 _Авто 10с", "81 _Авто 20с", "82 _Авто 30с", "83 _Авто 60с", "84 _Авто сохр. 5с", "85 _Авто сохр. 10с", "86 _Авто сохр. 20с", "87 _Авто сохр. 30с", "88 _15с", "89 _30с", "90 _45с", "91 _60с", "92 _75с", "93 _90с", "94 _105с", "95 _120с", "96 _135с", "97 _150с", "98 _165с", "99 _180с", "100_195с", "101_210с", "102_225с", "103_240с", "104_255с", "105_270с", "106_1-1", "107_1-2", "108_1-3", "109_1-4", "110_1-5", "111_1-6", "112_1-7", "113_1-8", "114_1-9", "115_1-10", "116_0.25K", "117_2.5K", "118_5K", "119_6.25K", "120_10K", "121_12.5K", "122_15K", "123_20K", "124_25K", "125_30K", "126_50K", "127_100K", "128_500K", "129_Звук 1", "130_Звук 2", "131_Звук 3", "132_Звук 4", "133_Звук 5", "134_Звук 6", "135_Звук 7", "136_Ручная", "137_Выбор канала", "138_Опред. хранение", "139_Удалить?", "140_Ввод пароля", "141_Вкл. инфо", "142_Инфо канала", "143_Скремблер", "144_Компандер", "145_Каналов", "146_0.05K", "147_Тон 1750Hz", "148_Цифр.лист", "149_2тон./5тон.", "150_Тип вызова", "151_Отпр.вызова", "152_Прогноз погоды", "153_Блютус-перекл", "154_Режим работы", "155_Tmp", "156_Tmp", "157_Цифр.сервис", "158_Идент. машины", "159_Имя рации", "160_Шумоподавл.", "161_Настр. ID кода", "162_Тип дисплея", "163_Ночной режим", "164_Режим дня", "165_Групп. вызов", "166_Вызов всех", "167_Звонок индив.", "168_Звонок группы", "169_Звонок всех", "170_Назв. канала", "171_Информация", "172_Парам. системы", "173_Парам. РЧ", "174_Парам. субзвука", "175_DTMF", "176_Инфо Bluetooth", "177_Bluetooth откл.", "178_Поиск Bluetooth", "179_Вкл. Bluetooth", "180_Усил. микр. BT", "181_Усил. динам. BT", "182_Удал. сопр. BT", "183_Сопр. BT удалено", "184_Звонок всех", "185_Группа кан", "186_Функция GPS", "187_Широта/долгота", "188_Скорость:", "189_Инфо версий", "190_Встр. информация", "191_Посл. прогр. время", "192_Информация GPS", "193_Радиоинформация", "194_Восст. настроек", "195_Тон 8", "196_Тон 9", "197_Тон 10", "198_Выбор одн. вызова", "199_Выбор групп. выз.", "200_Тон 11", "201_Команда R", "202_Команда Т", "203_Режим запуска", "204_Вибро", "205_Вибросигналы", "206_Быстрая группа", "207_Подождите", "208_Частота", "209_Субаудиотона", "210_Измер. част.", "211_Измер. завершено", "212_Меню", "213_Громкость", "214_Звук вызова", "215_Измер.частоты", "216_Команда T", "217_Нажат.кл.2", "218_Удерж.кл.2", "219_Нажат.кл.3", "220_Удерж.кл.3", "221_Нажат.кл.4", "222_Удерж.кл.4", "223_Мониторинг", "224_Отмена шума", "225_Выс/Низ мощн.", "226_Дисплей", "227_Напряж.бат.", "228_Тревога", "229_Номер канала", "230_Блокир. клавиш", "231_Группа кан", "232_Диапазон А", "233_Выбор польз.", "234_Выбор группы", "235_Созд.канала", "236_Диапазон Б", "237_Команда R", "238_Руководство", "239_Частотный", "240_Смешанный", "241_Канальный", "242_Выбор вызова", "243_Частный", "244_Групповой", "245_Общий", "246_Спец. измер. част.", "247_ФМ-радио", "248_АМ-радио", "249_NC", "250_NC", "251_NC", "252_NC", "253_NC", "254_NC", "255_NC"}
    ''' <summary>
    ''' Variant used for model &amp;HB0 when bits 4–5 of gbytRadioIdLow_Cfg are not both 0. It
    ''' follows the same rules: 256 entries in index order, each with a four-character prefix.
    ''' </summary>
    Public arrgstrRussianMenuName_A As String() = {"0  _Напр.бат.", "1  _Мощность", "2  _Информация", "3  _Парам. системы", "4  _Парам. канала", "5  _Радио", "6  _Блок.клавиш", "7  _Время огр.ПРД", "8  _Уровень ШПД", "9  _Ширина полосы", "10 _Звук клавиш", "11 _CTCSS ПРМ", "12 _CTCSS ПРД", "13 _Сканирование", "14 _Двойной ПРМ", "15 _Реж.экономии", "16 _Имя канала", "17 _Частот.шаг", "18 _Направл.смещ.", "19 _Смещ.частоты", "20 _Реверс частот", "21 _Авто выкл.", "22 _Старт.звук", "23 _Приор.ПРД", "24 _Отобр. ANI", "25 _Запуск DTMF", "26 _Порог VOX", "27 _Сохр.канала", "28 _Удал.канала", "29 _Список скан", "30 _Звук окон.ПРД", "31 _Язык голоса", "32 _Старт.дисп", "33 _Ночн.режим", "34 _Блокир. занято", "35 _Сброс", "36 _Язык Меню", "37 _Откл.", "38 _Вкл.", "39 _Низкая", "40 _Средняя", "41 _Высокая", "42 _Узкая", "43 _Широкая", "44 _Нет", "45 _-", "46 _+", "47 _Автоматич.", "48 _Группа А", "49 _Группа Б", "50 _Начале ПРД", "51 _После ПРД", "52 _Нач/Посл ПРД", "53 _Удал", "54 _Добав", "55 _Русский", "56 _Английский", "57 _Изображение", "58 _Напр.батареи", "59 _Информация", "60 _Несущ. частота", "61 _Субфон. несоотв.", "62 _Соглас. субфона", "63 _Сброс VFO", "64 _Полный", "65 _VOX", "66 _Подсветка дисп.", "67 _Пароль вкл.", "68 _0", "69 _1", "70 _2", "71 _3", "72 _4", "73 _5", "74 _6", "75 _7", "76 _8", "77 _9", "78 _10", "79 _Авто 5с", "80 _Авто 10с", "81 _Авто 20с", "82 _Авто 30с", "83 _Авто 60с", "84 _Авто сохр. 5с", "85 _Авто сохр. 10с", "86 _Авто сохр. 20с", "87 _Авто сохр. 30с", "88 _15с", "89 _30с", "90 _45с", "91 _60с", "92 _75с", "93 _90с", "94 _105с", "95 _120с", "96 _135с", "97 _150с", "98 _165с", "99 _180с", "100_195с", "101_210с", "102_225с", "103_240с", "104_255с", "105_270с", "106_1-1", "107_1-2", "108_1-3", "109_1-4", "110_1-5", "111_1-6", "112_1-7", "113_1-8", "114_1-9", "115_1-10", "116_0.25K", "117_2.5K", "118_5K", "119_6.25K", "120_10K", "121_12.5K", "122_15K", "123_20K", "124_25K", "125_30K", "126_50K", "127_100K", "128_500K", "129_Звук 1", "130_Звук 2", "131_Звук 3", "132_Звук 4", "133_Звук 5", "134_Звук 6", "135_Звук 7", "136_Ручная", "137_Выбор канала", "138_Опред. хранение", "139_Удалить?", "140_Ввод пароля", "141_Вкл. инфо", "142_Инфо канала", "143_Скремблер", "144_Компандер", "145_Каналов", "146_0.05K", "147_Тон 1750Hz", "148_Цифр.лист", "149_2тон./5тон.", "150_Тип вызова", "151_Отпр.вызова", "152_Прогноз погоды", "153_Блютус-перекл", "154_Режим работы", "155_Tmp", "156_Tmp", "157_Цифр.сервис", "158_Идент. машины", "159_Имя рации", "160_Шумоподавл.", "161_Настр. ID кода", "162_Тип дисплея", "163_Ночной режим", "164_Режим дня", "165_Групп. вызов", "166_Вызов всех", "167_Звонок индив.", "168_Звонок группы", "169_Звонок всех", "170_Назв. канала", "171_Информация", "172_Парам. системы", "173_Парам. РЧ", "174_Парам. субзвука", "175_DTMF", "176_Инфо Bluetooth", "177_Bluetooth откл.", "178_Поиск Bluetooth", "179_Вкл. Bluetooth", "180_Усил. микр. BT", "181_Усил. динам. BT", "182_Удал. сопр. BT", "183_Сопр. BT удалено", "184_Звонок всех", "185_Группа кан", "186_Функция GPS", "187_Широта/долгота", "188_Скорость:", "189_Инфо версий", "190_Встр. информация", "191_Посл. прогр. время", "192_Информация GPS", "193_Радиоинформация", "194_Восст. настроек", "195_Тон 8", "196_Тон 9", "197_Тон 10", "198_Выбор одн. вызова", "199_Выбор групп. выз.", "200_Тон 11", "201_Команда R", "202_Команда Т", "203_Режим запуска", "204_Вибро", "205_Вибросигналы", "206_Быстрая группа", "207_Подождите", "208_Частота", "209_Субаудиотона", "210_Измер. част.", "211_Измер. завершено", "212_Меню", "213_Громкость", "214_Звук вызова", "215_Измер.частоты", "216_Команда T", "217_Нажат.кл.2", "218_Удерж.кл.2", "219_Нажат.кл.3", "220_Удерж.кл.3", "221_Нажат.кл.4", "222_Удерж.кл.4", "223_Мониторинг", "224_Отмена шума", "225_Выс/Низ мощн.", "226_Дисплей", "227_Напряж.бат.", "228_Тревога", "229_Номер канала", "230_Блокир. клавиш", "231_Группа кан", "232_Диапазон А", "233_Выбор польз.", "234_Выбор группы", "235_Созд.канала", "236_Диапазон Б", "237_Команда R", "238_Руководство", "239_Частотный", "240_Смешанный", "241_Канальный", "242_Выбор вызова", "243_Частный", "244_Групповой", "245_Общий", "246_Спец. измер. част.", "247_ФМ-радио", "248_АМ-радио", "249_NC", "250_NC", "251_NC", "252_NC", "253_NC", "254_NC", "255_NC"}
    ''' <summary>
    ''' Variant used for model &amp;HCA when bits 4–5 give &amp;H10. Many labels here are shorter
    ''' forms, which leaves more of the 16 text bytes filled with 255.
    ''' </summary>
    Public arrgstrRussianMenuName_B As String() = {"0  _Напр.бат.", "1  _Мощность", "2  _Информация", "3  _Парам. системы", "4  _Парам. канала", "5  _Радио", "6  _Блок.клавиш", "7  _Таймер РТТ", "8  _Уров. ШПД", "9  _Шир.полосы", "10 _Звук нажат", "11 _CTCSS ПРМ", "12 _CTCSS ПРД", "13 _Сканиров", "14 _Двойн. ПРМ", "15 _Реж.эконом", "16 _Имя канала", "17 _Частот.шаг", "18 _Напр.смещ.", "19 _Смещ.част.", "20 _Реверс", "21 _Авто выкл.", "22 _Старт.звук", "23 _Приор.ПРД", "24 _Идентификатор", "25 _Запуск DTMF", "26 _Vox Уровень", "27 _Сохр.канал", "28 _Удал.канал", "29 _Сканиров.", "30 _Роджер", "31 _Язык голос", "32 _Старт.дисп", "33 _Ночн. реж.", "34 _Блокир. занято", "35 _Сброс", "36 _Язык(Lang)", "37 _Откл.", "38 _Вкл.", "39 _Низкая", "40 _Средняя", "41 _Высокая", "42 _Узкая", "43 _Широкая", "44 _Нет", "45 _ -", "46 _ +", "47 _Автоматич.", "48 _Группа А", "49 _Группа Б", "50 _Запуск начало", "51 _Конец запуска", "52 _Оба", "53 _Удал.", "54 _Добав.", "55 _Русский", "56 _Англ. (ENG)", "57 _Изображ.", "58 _Напр.бат.", "59 _Информация", "60 _Несущ. частота", "61 _Субфон. несоотв.", "62 _Соглас. субфона", "63 _Сброс VFO", "64 _Полный", "65 _Голосовое Упр.", "66 _Подс.дисп.", "67 _Пароль вкл.", "68 _0", "69 _1", "70 _2", "71 _3", "72 _4", "73 _5", "74 _6", "75 _7", "76 _8", "77 _9", "78 _10", "79 _5сек", "80 _10сек", "81 _20сек", "82 _30сек", "83 _60сек", "84 _5сек + Сохр.", "85 _10сек + Сохр.", "86 _20сек + Сохр.", "87 _30сек + Сохр.", "88 _15сек", "89 _30сек", "90 _45сек", "91 _60сек", "92 _75сек", "93 _90сек", "94 _105сек", "95 _120сек", "96 _135сек", "97 _150сек", "98 _165сек", "99 _180сек", "100_195сек", "101_210сек", "102_225сек", "103_240сек", "104_255сек", "105_270сек", "106_1-1", "107_1-2", "108_1-3", "109_1-4", "110_1-5", "111_Десять минут", "112_Тридцать минут", "113_Один час", "114_Два часа", "115_Пять часов", "116_0.25K", "117_2.5K", "118_5K", "119_6.25K", "120_10K", "121_12.5K", "122_15K", "123_20K", "124_25K", "125_30K", "126_50K", "127_100K", "128_500K", "129_Тон 1", "130_Тон 2", "131_Тон 3", "132_Тон 4", "133_Тон 5", "134_Тон 6", "135_Тон 7", "136_Ручная", "137_Выбор канала", "138_Опред. хранение", "139_Удалить?", "140_Ввод пароля", "141_Вкл. инфо", "142_Инфо канала", "143_Скремблер", "144_Компандер", "145_Каналов", "146_0.05K", "147_1750 Гц", "148_Список номеров", "149_2&5звука", "150_Тип сигнала", "151_PTT ID", "152_Восемь часов", "153_11 часов", "154_Двенадцать часов", "155_Сигнал тревоги", "156_Сигнал размыт", "157_Цифр.серв.", "158_Идент. машины", "159_Имя радио", "160_Сниж. шума", "161_Настр. ID кода", "162_Ввод вызова", "163_Ввод групп. выз.", "164_Индив. вызов", "165_Групп. вызов", "166_Вызов всех", "167_Звонок индив.", "168_Звонок группы", "169_Звонок всех", "170_Назв. канала", "171_Информация", "172_Парам. системы", "173_Парам. РЧ", "174_Парам. субзвука", "175_Двойн. многочаст.", "176_Реж. сканирован.", "177_Реж. двойн. зап.", "178_Удал. все субзв.", "179_NC", "180_NC", "181_NC", "182_NC", "183_NC", "184_Звонок всех", "185_Группа кан", "186_Функция GPS", "187_Широта/долгота", "188_Скорость:", "189_Инфо версий", "190_Встр. информация", "191_Посл. прогр. время", "192_Информация GPS", "193_Радиоинформация", "194_Восст. настроек", "195_Режим несущей", "196_Режим времени", "197_Режим поиска", "198_Выбор одн. вызова", "199_Выбор групп. выз.", "200_Тон 11", "201_Команда R", "202_Команда Т", "203_Режим запуска", "204_Вибро", "205_Вибросигналы", "206_Быстрая группа", "207_Подождите", "208_Частота", "209_Субаудиотона", "210_Измер. част.", "211_Измер. завершено", "212_Меню", "213_Громкость", "214_Звонок", "215_Измер.част", "216_Групп. запуск", "217_Кн. P2 кратк.", "218_Кн. P2 долг.", "219_Кн. P3 кратк.", "220_Кн. P3 долг.", "221_Кн. P4 кратк.", "222_Кн. P4 долг.", "223_ШПД откл.", "224_Отмена шума", "225_Мощность", "226_Тест дисп.", "227_Батарея", "228_Удал. оповещение", "229_Номер канала", "230_Блокир. клавиш", "231_Группа кан", "232_Диапазон А", "233_Выб.польз.", "234_Выб.группы", "235_Генер.кан.", "236_Диапазон Б", "237_Команды приняты", "238_Руководство", "239_Частотный режим", "240_Режим памяти", "241_Режим канала", "242_Выб.вызова", "243_Частный", "244_Групповой", "245_Общий", "246_Спец. измер. част.", "247_ФМ-радио", "248_АМ-радио", "249_NC", "250_NC", "251_NC", "252_NC", "253_NC", "254_NC", "255_NC"}
    ''' <summary>
    ''' Variant used for model &amp;HB3 when bits 4–5 give &amp;H10. It keeps the same 256-entry,
    ''' four-character-prefix layout as the other tables.
    ''' </summary>
    Public arrgstrRussianMenuName_C As String() = {"0  _Напр.бат.", "1  _Мощность", "2  _Информация", "3  _Парам. системы", "4  _Парам. канала", "5  _Радио", "6  _Блок.клавиш", "7  _Таймер РТТ", "8  _Уров. ШПД", "9  _Шир.полосы", "10 _Звук нажат", "11 _CTCSS ПРМ", "12 _CTCSS ПРД", "13 _Сканиров", "14 _Двойн. ПРМ", "15 _Реж.эконом", "16 _Имя канала", "17 _Частот.шаг", "18 _Напр.смещ.", "19 _Смещ.част.", "20 _Реверс", "21 _Авто выкл.", "22 _Старт.звук", "23 _Приор.ПРД", "24 _Идентификатор", "25 _Запуск DTMF", "26 _Vox Уровень", "27 _Сохр.канал", "28 _Удал.канал", "29 _Сканиров.", "30 _Роджер", "31 _Язык голос", "32 _Старт.дисп", "33 _Ночн. реж.", "34 _Блокир. занято", "35 _Сброс", "36 _Язык(Lang)", "37 _Откл.", "38 _Вкл.", "39 _Низкая", "40 _Средняя", "41 _Высокая", "42 _Узкая", "43 _Широкая", "44 _Нет", "45 _ -", "46 _ +", "47 _Автоматич.", "48 _Группа А", "49 _Группа Б", "50 _Запуск начало", "51 _Конец запуска", "52 _Оба", "53 _Удал.", "54 _Добав.", "55 _Русский", "56 _Англ. (ENG)", "57 _Изображ.", "58 _Напр.бат.", "59 _Информация", "60 _Несущ. частота", "61 _Субфон. несоотв.", "62 _Соглас. субфона", "63 _Сброс VFO", "64 _Полный", "65 _Голосовое Упр.", "66 _Подс.дисп.", "67 _Пароль вкл.", "68 _0", "69 _1", "70 _2", "71 _3", "72 _4", "73 _5", "74 _6", "75 _7", "76 _8", "77 _9", "78 _10", "79 _5сек", "80 _10сек", "81 _20сек", "82 _30сек", "83 _60сек", "84 _5сек + Сохр.", "85 _10сек + Сохр.", "86 _20сек + Сохр.", "87 _30сек + Сохр.", "88 _15сек", "89 _30сек", "90 _45сек", "91 _60сек", "92 _75сек", "93 _90сек", "94 _105сек", "95 _120сек", "96 _135сек", "97 _150сек", "98 _165сек", "99 _180сек", "100_195сек", "101_210сек", "102_225сек", "103_240сек", "104_255сек", "105_270сек", "106_1-1", "107_1-2", "108_1-3", "109_1-4", "110_1-5", "111_Клавиши", "112_Группировка", "113_Сигнал", "114_Цифровые услуги", "115_Приложение", "116_0.25K", "117_2.5K", "118_5K", "119_6.25K", "120_10K", "121_12.5K", "122_15K", "123_20K", "124_25K", "125_30K", "126_50K", "127_100K", "128_500K", "129_Тон 1", "130_Тон 2", "131_Тон 3", "132_Тон 4", "133_Тон 5", "134_Тон 6", "135_Тон 7", "136_Ручная", "137_Выбор канала", "138_Опред. хранение", "139_Удалить?", "140_Ввод пароля", "141_Вкл. инфо", "142_Инфо канала", "143_Скремблер", "144_Компандер", "145_Каналов", "146_0.05K", "147_Запуск 1750 Гц", "148_Список номеров", "149_2 Звук / 5 Звук", "150_Тип сигнала", "151_Параметры PTT ID", "152_Прогноз погоды", "153_Переключатель BT", "154_Режим работы", "155_Выбор типа", "156_Парный режим", "157_Цифр.серв.", "158_Идент. машины", "159_Имя радио", "160_Сниж. шума", "161_Настр. ID кода", "162_Тип дисплея", "163_Ночной режим", "164_Режим дня", "165_Групп. вызов", "166_Время запрета", "167_Таймаут: блок", "168_Звонок группы", "169_Звонок всех", "170_Назв. канала", "171_Информация", "172_Парам. системы", "173_Парам. РЧ", "174_Парам. субзвука", "175_Двойн. многочаст.", "176_Инф. BT", "177_Нет BT", "178_Поиск BT", "179_Включите BT", "180_MIC Усиление", "181_SPK Усиление", "182_Сброс пары", "183_NC", "184_Звонок всех", "185_Группа кан", "186_Функция GPS", "187_Кн. SK1: Клик", "188_Кн. SK1: Удерж.", "189_Инфо версий", "190_Встр. информация", "191_Посл. прогр. время", "192_Информация GPS", "193_Радиоинформация", "194_Восст. настроек", "195_Режим несущей", "196_Кн. P1: Клик", "197_Кн. P1: Удерж.", "198_Кн. SK2: Клик", "199_Кн. SK2: Удерж.", "200_Тон 11", "201_Команда R", "202_Команда Т", "203_Режим запуска", "204_Вибро", "205_Вибросигналы", "206_Быстрая группа", "207_Подождите", "208_Частота", "209_Субаудиотона", "210_Измер. част.", "211_Измер. завершено", "212_Меню", "213_PTT Передача", "214_Звонок", "215_Измер.част", "216_Групп. запуск", "217_Кн. P2: Клик", "218_Кн. P2: Удерж.", "219_Бок. кн.: Клик", "220_Бок. кн.: Удерж.", "221_Верх. кн.: Клик", "222_Верх. кн.: Удерж.", "223_ШПД откл.", "224_Отмена шума", "225_Мощность", "226_Тест дисп.", "227_Батарея", "228_Удал. оповещение", "229_Номер канала", "230_Блокир. клавиш", "231_Группа кан", "232_Диапазон А", "233_Выб.польз.", "234_Выб.группы", "235_Генер.кан.", "236_Диапазон Б", "237_Команды приняты", "238_Руководство", "239_Частотный режим", "240_Режим памяти", "241_Режим канала", "242_Выб.вызова", "243_Частный", "244_Групповой", "245_Общий", "246_Спец. измер. част.", "247_ФМ-радио", "248_АМ-радио", "249_NC", "250_NC", "251_NC", "252_NC", "253_NC", "254_NC", "255_NC"}
    ''' <summary>
    ''' Fills the 256 label records of the image from the table chosen for the connected model, then
    ''' writes the language name field. Each 32-byte record of the giADDR_HZ1616_ASC816_SEQ area holds
    ''' a 16-byte Hz1616 half, left as the template put it, and a 16-byte Asc0816 half written here. Returns True when everything was written, and False after
    ''' showing an error hint. Bytes written before a failure stay in the image.
    ''' </summary>
    Public Function CharString_Hz1616Asc0816() As Boolean
        ' Each character becomes one image byte. A character whose Asc value does not fit a Byte
        ' raises an overflow, which the handler turns into a False result.
        Dim charCode As Byte
        Dim L, J, offset, K As Integer
        Dim label, currentChar As String
        ' 256 slots. The chosen table is copied here so that the encoding loop works on one array
        ' whatever the model is.
        Dim labels(255) As String
        ' Any runtime error from this point on jumps to L0. This includes a table with fewer than
        ' 256 entries and an address beyond the end of gbytMcuFlash.
        On Error GoTo L0

        ' &H3F And &HF0 equals &H30, so only bits 4 and 5 of gbytRadioIdLow_Cfg are compared. With gi_RADIO_MODEL = &HB0,
        ' the values &H10, &H20 and &H30 all pick variant A, while &H00 falls through to the
        ' default table.
        If (gi_RADIO_MODEL = &HB0 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Or
            (gi_RADIO_MODEL = &HB0 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H20) Or
            (gi_RADIO_MODEL = &HB0 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H30) Then
            For J = 0 To 255
                labels(J) = arrgstrRussianMenuName_A(J)
            Next
        ElseIf gi_RADIO_MODEL = &HCA And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Then
            ' Model &HCA gets variant B only when the masked id bits equal &H10; &H00, &H20 and
            ' &H30 fall through to the default table.
            For J = 0 To 255
                labels(J) = arrgstrRussianMenuName_B(J)
            Next
        ElseIf gi_RADIO_MODEL = &HB3 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Then
            ' Model &HB3 likewise gets variant C only for &H10.
            For J = 0 To 255
                labels(J) = arrgstrRussianMenuName_C(J)
            Next
        Else
            ' All other models, and the listed models with other id bits, use the default table.
            ' Every branch copies indexes 0 to 255, so each table must have at least 256 entries.
            For J = 0 To 255
                labels(J) = arrgstrRussianMenuName_Def(J)
            Next
        End If


        ' Record K is 32 bytes starting at giADDR_HZ1616_ASC816_SEQ_FIR + K × 32, and its label text fills bytes
        ' 16 to 31. For K = 2 the text starts at giADDR_HZ1616_ASC816_SEQ_FIR + 80.
        For K = 0 To labels.Count - 1
            offset = giADDR_HZ1616_ASC816_SEQ_FIR + K * 32 + 16

            ' Setting all 16 text bytes to 255 first leaves 255 in every byte a short label does
            ' not reach. For example, "38 _Вкл." fills 4 bytes and leaves 12 at 255.
            For J = 0 To 15
                gbytMcuFlash(offset + J) = 255
            Next

            label = labels(K)
            ' Character J goes to text byte J − 5, so character 5 lands in byte 0 and character 20
            ' in byte 15. Later characters are still looked up but are not stored.
            For J = 5 To Len(label)
                currentChar = Mid$(label, J, 1)
                ' The "= False" initializer matters: a Dim inside a loop body without an
                ' initializer keeps its value from the previous iteration, which would let one
                ' character's match carry over to the next.
                Dim found As Boolean = False
                ' Lowercase letters are tried first. The loop continues past a match, but the
                ' result is the same as stopping there because no letter appears twice in the
                ' table.
                For L = 0 To arrgstrRussianLowerLetters.Count - 1
                    If String.Equals(currentChar, arrgstrRussianLowerLetters(L), StringComparison.Ordinal) Then
                        found = True
                        ' For example, к is index 11 and is stored as &H80 + 11 = &H8B.
                        charCode = RUSSIAN_LOWERCASE_LETTERS_CODE_FIR + L
                    End If
                Next

                If Not found Then

                    ' Capitals are searched only when no lowercase letter matched. For example, В
                    ' is index 2 and is stored as &HA1 + 2 = &HA3.
                    For L = 0 To arrgstrRussianCapitalLetters.Count - 1
                        If String.Equals(currentChar, arrgstrRussianCapitalLetters(L), StringComparison.Ordinal) Then
                            found = True
                            charCode = RUSSIAN_CAPITAL_LETTERS_CODE_FIR + L
                        End If

                    Next

                End If

                If found = False Then
                    ' Anything in neither table, such as digits, Latin letters, spaces and
                    ' punctuation, is stored as its Asc code, so "." becomes &H2E and "K" becomes
                    ' &H4B.
                    charCode = Asc(currentChar)
                End If

                ' Longer labels are cut at 16 characters. "191_Посл. прогр. время" has 18 text
                ' characters, so only "Посл. прогр. вре" is stored.
                If J - 5 <= 15 Then gbytMcuFlash(offset + J - 5) = charCode
            Next

        Next K

        ' 1760 = 55 × 32, so this field is the first 16 bytes of record 55, whose label half has
        ' just received entry 55 ("Русский" in every table).
        offset = giADDR_HZ1616_ASC816_SEQ_FIR + 1760 + 0
        ' The ASCII name "Russian" takes bytes 0–6, and bytes 7–15 get 255, the same filler used
        ' for short labels.
        gbytMcuFlash(offset + 0) = Asc("R")
        gbytMcuFlash(offset + 1) = Asc("u")
        gbytMcuFlash(offset + 2) = Asc("s")
        gbytMcuFlash(offset + 3) = Asc("s")
        gbytMcuFlash(offset + 4) = Asc("i")
        gbytMcuFlash(offset + 5) = Asc("a")
        gbytMcuFlash(offset + 6) = Asc("n")
        gbytMcuFlash(offset + 7) = 255
        gbytMcuFlash(offset + 8) = 255
        gbytMcuFlash(offset + 9) = 255
        gbytMcuFlash(offset + 10) = 255
        gbytMcuFlash(offset + 11) = 255
        gbytMcuFlash(offset + 12) = 255
        gbytMcuFlash(offset + 13) = 255
        gbytMcuFlash(offset + 14) = 255
        gbytMcuFlash(offset + 15) = 255

        ' Returning here keeps normal flow from running into the L0 handler below.
        Return True
L0:
        ShowErr("modRussian->Russian_CharSeqConv")
        Return False
    End Function

End Module
