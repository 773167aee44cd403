Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the mode tag "tdm", "dm", "cta" or "ah" set by loadTimMatch. A path with no known
    ''' marker leaves the previous tag in place.
    ''' </summary>
    Private serv2 As Object
    ''' <summary>
    ''' loadTimMatch resets this to "" for tdm and dm. The cta and ah modes call arttimer() instead.
    ''' </summary>
    Private artrettime As Object

    ''' <summary>
    ''' Sets up the settings screen for the match mode found as a "/mode/" marker in a. The four
    ''' tests are separate Ifs, not ElseIf, so a path holding several markers runs every matching
    ''' block in the order tdm, dm, cta, ah, and the last one's settings stand.
    ''' </summary>
    Sub loadTimMatch(ByVal a)
        ' An empty path returns before any control is touched, so the screen keeps the previous
        ' mode's state.
        If a = "" Then Exit Sub
        ' InStr returns a 1-based position or 0, and any nonzero position counts as True. The
        ' leading slash keeps "/tdm/" from also matching the "/dm/" test below.
        If InStr(a, "/tdm/") Then
            Respawn()
            CheckBox11.Enabled = True
            RezimNabludatelay(-1)
            CheckBox20.Enabled = True
            CheckBox21.Enabled = True
            CheckBox22.Enabled = True
            CheckBox23.Enabled = True
            ' CheckBox24 is enabled only in cta mode.
            CheckBox24.Enabled = False
            GroupBox17.Enabled = False
            GroupBox18.Enabled = False
            GroupBox19.Enabled = False
            ' The caption and artrettime are cleared only in tdm and dm. The cta and ah modes call
            ' arttimer() in their place.
            GroupBox19.Text = ""
            artrettime = ""
            ' cta and ah allow -1 here. Raising Minimum back to 0 makes the TrackBar pull a
            ' current value of -1 up to 0, so the -1 is lost on the switch.
            TrackBar6.Minimum = 0
            ' NumericUpDown3 is enabled only for tdm and dm, and disabled for cta and ah.
            NumericUpDown3.Enabled = True
            GroupBox16.Enabled = True
            serv2 = "tdm"
        End If
        If InStr(a, "/dm/") Then
            Respawn()
            serv2 = "dm"
            CheckBox20.Enabled = False
            CheckBox21.Enabled = False
            CheckBox22.Enabled = False
            CheckBox23.Enabled = False
            CheckBox24.Enabled = False
            GroupBox17.Enabled = False
            GroupBox18.Enabled = False
            CheckBox11.Enabled = False
            RezimNabludatelay(-1)
            ' dm is the only mode that disables GroupBox16 and CheckBox11.
            GroupBox16.Enabled = False
            GroupBox19.Enabled = False
            GroupBox19.Text = ""
            artrettime = ""
            TrackBar6.Minimum = 0
            NumericUpDown3.Enabled = True
        End If
        If InStr(a, "/cta/") Then
            Respawn()
            CheckBox20.Enabled = True
            CheckBox21.Enabled = True
            CheckBox22.Enabled = True
            CheckBox23.Enabled = True
            CheckBox24.Enabled = True
            GroupBox17.Enabled = False
            GroupBox18.Enabled = True
            CheckBox11.Enabled = True
            RezimNabludatelay(-1)
            GroupBox16.Enabled = True
            GroupBox19.Enabled = True
            arttimer()
            TrackBar6.Minimum = -1
            NumericUpDown3.Enabled = False
            serv2 = "cta"
        End If
        If InStr(a, "/ah/") Then
            Respawn()
            CheckBox20.Enabled = True
            CheckBox21.Enabled = True
            CheckBox22.Enabled = True
            CheckBox23.Enabled = True
            CheckBox24.Enabled = False
            ' GroupBox17 is enabled only in ah mode.
            GroupBox17.Enabled = True
            GroupBox18.Enabled = True
            CheckBox11.Enabled = True
            RezimNabludatelay(-1)
            GroupBox16.Enabled = True
            GroupBox19.Enabled = True
            arttimer()
            TrackBar6.Minimum = -1
            NumericUpDown3.Enabled = False
            serv2 = "ah"
        End If
    End Sub

    ''' <summary>
    ''' Refills the item list and the related controls for the game edition named in file. LCase
    ''' makes the match ignore case. "stalker_ccop" is tested before "stalker_ccs". If neither
    ''' matches, the list, CheckBox27 and TrackBar12 keep their current state.
    ''' </summary>
    Sub ChenPridmet(ByVal file)
        If InStr(LCase(file), "stalker_ccop") Then
            ' Clearing first stops repeated calls from appending a second copy. It also drops
            ' every check mark the user had set.
            CheckedListBox1.Items.Clear()
            CheckedListBox1.Items.Add("Патроны .45 АСР")
            CheckedListBox1.Items.Add("Патроны .45 Hydro")
            CheckedListBox1.Items.Add("Патроны 12х70 дробь")
            CheckedListBox1.Items.Add("Патроны 12х76 дротик")
            CheckedListBox1.Items.Add("Патроны 5,45х39 БП")
            CheckedListBox1.Items.Add("Патроны 5,45х39")
            CheckedListBox1.Items.Add("Патроны 5,56х45 АР")
            CheckedListBox1.Items.Add("Патроны 5,56х45")
            CheckedListBox1.Items.Add("Патроны 7,62x54 7Н1")
            CheckedListBox1.Items.Add("Патроны 9х18")
            CheckedListBox1.Items.Add("Патроны 9х18+р+")
            CheckedListBox1.Items.Add("Патроны 9х19 FMJ")
            ' The two "пусто" entries each take a list position, so removing one shifts the index
            ' of every later item. This list has 78 entries and the stalker_ccs list has 73, so
            ' the same index names different items in the two editions.
            CheckedListBox1.Items.Add("пусто")
            CheckedListBox1.Items.Add("Патроны 9х19 JHP")
            CheckedListBox1.Items.Add("пусто")
            CheckedListBox1.Items.Add("Патроны 9х39 СП-6")
            CheckedListBox1.Items.Add("Патроны 9х39 мм СП-5")
            CheckedListBox1.Items.Add("Аккумуляторы для гаусса")
            CheckedListBox1.Items.Add("Граната М203")
            CheckedListBox1.Items.Add("Граната ОГ-7В")
            CheckedListBox1.Items.Add("Патроны 7,62х54 ПП к пулемету")
            CheckedListBox1.Items.Add("Граната ВОГ-25")
            CheckedListBox1.Items.Add("Противорадиационные препараты")
            CheckedListBox1.Items.Add("Бинт")
            CheckedListBox1.Items.Add("Детектор «Велес»")
            CheckedListBox1.Items.Add("Фонарик")
            CheckedListBox1.Items.Add("Барвинок")
            CheckedListBox1.Items.Add("Радиопротектор")
            CheckedListBox1.Items.Add("Энергетический напиток «Сталкер»")
            CheckedListBox1.Items.Add("Экзоскелет")
            CheckedListBox1.Items.Add("Граната  Ф1")
            CheckedListBox1.Items.Add("Адымовая шашка")
            CheckedListBox1.Items.Add("Граната РГД-5")
            CheckedListBox1.Items.Add("Аптека")
            CheckedListBox1.Items.Add("Армейская аптечка")
            CheckedListBox1.Items.Add("Аптечка (двойного действия)")
            CheckedListBox1.Items.Add("Армейский бронекостюм")
            CheckedListBox1.Items.Add("Научный комбинезон")
            CheckedListBox1.Items.Add("АС-96/2")
            CheckedListBox1.Items.Add("ГП-25 Костер (подствол)")
            CheckedListBox1.Items.Add("М203 (подствол)")
            CheckedListBox1.Items.Add("Прицел ПСО-1")
            CheckedListBox1.Items.Add("Прицел SUSAT")
            CheckedListBox1.Items.Add("Глушитель")
            CheckedListBox1.Items.Add("АКМ-74/2")
            CheckedListBox1.Items.Add("АКМ-74/2у")
            CheckedListBox1.Items.Add("Марта")
            CheckedListBox1.Items.Add("Бинокль")
            CheckedListBox1.Items.Add("Обрез")
            CheckedListBox1.Items.Add("Кора-919")
            CheckedListBox1.Items.Add("«Черный Ястреб»")
            CheckedListBox1.Items.Add("ФТ-200М")
            CheckedListBox1.Items.Add("Фора-12")
            CheckedListBox1.Items.Add("ГП37")
            CheckedListBox1.Items.Add("Ружьё-ЭМ1 (гаусс)")
            CheckedListBox1.Items.Add("Гром-С14")
            CheckedListBox1.Items.Add("ХПСС-1м")
            CheckedListBox1.Items.Add("Нож")
            CheckedListBox1.Items.Add("ИЛ86")
            CheckedListBox1.Items.Add("Трс-301")
            CheckedListBox1.Items.Add("Гадюка-5")
            CheckedListBox1.Items.Add("ПБ-1с (с глушителем)")
            CheckedListBox1.Items.Add("РП-74")
            CheckedListBox1.Items.Add("ПМм")
            CheckedListBox1.Items.Add("Отбойник")
            CheckedListBox1.Items.Add("«Бульдог-6»")
            CheckedListBox1.Items.Add("РПГ-7у (гранатомёт)")
            CheckedListBox1.Items.Add("СИП-т М200")
            CheckedListBox1.Items.Add("СГИ-5к")
            CheckedListBox1.Items.Add("СПСА-14")
            CheckedListBox1.Items.Add("СВДм-2")
            CheckedListBox1.Items.Add("СВУмк-2")
            CheckedListBox1.Items.Add("Охотничье ружьё")
            CheckedListBox1.Items.Add("УДП «Компакт»")
            CheckedListBox1.Items.Add("СА «Лавина»")
            CheckedListBox1.Items.Add("«Винтарь-ВС»")
            CheckedListBox1.Items.Add("Волкер-П9м")
            CheckedListBox1.Items.Add("Чейзер-13")
            ' CheckBox27 is disabled for this edition and enabled for stalker_ccs.
            CheckBox27.Enabled = False
            ' The stalker_ccs branch lowers Maximum to 10, and the TrackBar then clamps a larger
            ' current value down. For example, 50 becomes 10, and switching back here raises only
            ' the limit, so the value stays 10.
            TrackBar12.Maximum = 100
        Else
            If InStr(LCase(file), "stalker_ccs") Then
                CheckedListBox1.Items.Clear()
                CheckedListBox1.Items.Add("Патроны .45 АСР")
                CheckedListBox1.Items.Add("Патроны .45 Hydro")
                CheckedListBox1.Items.Add("Патроны 12х70 дробь")
                CheckedListBox1.Items.Add("Патроны 12х76 дротик")
                CheckedListBox1.Items.Add("Патроны 12х76 жекан")
                CheckedListBox1.Items.Add("Патроны 5х39 БП")
                CheckedListBox1.Items.Add("Патроны 5х39")
                CheckedListBox1.Items.Add("Патроны 5,56х45 АР")
                CheckedListBox1.Items.Add("Патроны 5,56х45")
                CheckedListBox1.Items.Add("Патроны 7,62 7Н1")
                CheckedListBox1.Items.Add("Патроны 9х18")
                CheckedListBox1.Items.Add("Патроны 9х18+р+")
                CheckedListBox1.Items.Add("Патроны 9х19 ЦМО")
                ' The "(дубль)" entries are kept as separate positions, matching the slot count of
                ' the items around them.
                CheckedListBox1.Items.Add("Патроны 9х19 ЦМО (дубль)")
                CheckedListBox1.Items.Add("Патроны 9х19 РВР")
                CheckedListBox1.Items.Add("Патроны 9х19 РВР (дубль)")
                CheckedListBox1.Items.Add("Патроны 9х39 СП-6")
                CheckedListBox1.Items.Add("Патроны 9х39 ПАБ9")
                CheckedListBox1.Items.Add("Аккумуляторы для гаусса")
                CheckedListBox1.Items.Add("Граната М-209")
                CheckedListBox1.Items.Add("Граната ОГ-7В")
                CheckedListBox1.Items.Add("Патроны 7.62х54 ПП к пулемету")
                CheckedListBox1.Items.Add("Граната ВОГ-25")
                CheckedListBox1.Items.Add("Граната ВОГ-25Р")
                CheckedListBox1.Items.Add("Противорадиационные препараты")
                CheckedListBox1.Items.Add("Детектор `Велес`")
                CheckedListBox1.Items.Add("Фонарик")
                CheckedListBox1.Items.Add("Экзоскелет")
                CheckedListBox1.Items.Add("Граната Ф1")
                CheckedListBox1.Items.Add("Дымовая шашка")
                CheckedListBox1.Items.Add("Граната РГД-5")
                CheckedListBox1.Items.Add("Аптечка")
                CheckedListBox1.Items.Add("Армейский бронекостюм")
                CheckedListBox1.Items.Add("Научный комбинезон")
                CheckedListBox1.Items.Add("АС-96/2")
                CheckedListBox1.Items.Add("ГП-25 Костер")
                CheckedListBox1.Items.Add("М203")
                CheckedListBox1.Items.Add("Прицел ПСО-1")
                CheckedListBox1.Items.Add("Прицел SUSAT")
                CheckedListBox1.Items.Add("Глушак")
                CheckedListBox1.Items.Add("АКМ-74/2")
                CheckedListBox1.Items.Add("АКМ-74/2у")
                CheckedListBox1.Items.Add("Марта")
                CheckedListBox1.Items.Add("Бинокль")
                CheckedListBox1.Items.Add("Обрез")
                CheckedListBox1.Items.Add("Кора-919")
                CheckedListBox1.Items.Add("`Черный Ястреб`")
                CheckedListBox1.Items.Add("ФТ-200М")
                CheckedListBox1.Items.Add("Фора-12")
                CheckedListBox1.Items.Add("ГП37")
                CheckedListBox1.Items.Add("Ружьё-ЭМ1 (гаусс)")
                CheckedListBox1.Items.Add("Гром-С14")
                CheckedListBox1.Items.Add("ХПСС-1м")
                CheckedListBox1.Items.Add("Нож")
                CheckedListBox1.Items.Add("ИЛ86")
                CheckedListBox1.Items.Add("Трс-301")
                CheckedListBox1.Items.Add("Гадюка-5")
                CheckedListBox1.Items.Add("ПБ-1с (с глушителем)")
                CheckedListBox1.Items.Add("РП-74")
                CheckedListBox1.Items.Add("ПМ")
                CheckedListBox1.Items.Add("`Бульдог-6`")
                CheckedListBox1.Items.Add(" РПГ-7у (гранатомёт)")
                CheckedListBox1.Items.Add("СИП-т М200")
                CheckedListBox1.Items.Add("СГИ-5к")
                CheckedListBox1.Items.Add("СПСА-14")
                CheckedListBox1.Items.Add("СВДм-2")
                CheckedListBox1.Items.Add("СВУмк-2")
                CheckedListBox1.Items.Add("Охотничье ружьё")
                CheckedListBox1.Items.Add("УДП `Компакт`")
                CheckedListBox1.Items.Add("СА `Лавина`")
                CheckedListBox1.Items.Add("`Винтарь-ВС`")
                CheckedListBox1.Items.Add("Волкер-П9м")
                CheckedListBox1.Items.Add("Чейзер-13")
                CheckBox27.Enabled = True
                TrackBar12.Maximum = 10
            End If
        End If
    End Sub

End Class
