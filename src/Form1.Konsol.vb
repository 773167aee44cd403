Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills KonsolTD with one record per console command, plus one header record for each group.
    ''' It then stores the last used index in KonsolId and calls KonsolLoad. Each record is six
    ''' caret-separated fields: name ^ min ^ max ^ values ^ short text ^ long text. For example,
    ''' "net_sv_update_rate^1^100^^short^long" has a numeric range of 1 to 100 and an empty values
    ''' field.
    ''' </summary>
    Sub Konsol()
        ' KonsolId stays 0 until this method has run. Afterwards it holds the last record index,
        ' which is well above 0, so later calls return at once. They neither rebuild the list nor
        ' call KonsolLoad a second time.
        If KonsolId <> 0 Then Exit Sub

        ' The counter is local, so each pass that gets past the guard above starts numbering at 0
        ' again, and in practice that is only the first call. By the end it has been raised 284
        ' times, once per record. Four group headers and 280 commands fill indices 0 to 283, so
        ' KonsolTD needs at least 284 slots. Inserting a record anywhere moves every later record,
        ' including the later headers, up by one index.
        Dim i As Integer

        ' From here on, i always names the next free slot. Each record must be followed by i += 1,
        ' or the next assignment writes over it. KonsolTD must already have a slot for every index
        ' written below.
        i = 0

        'Сетевая игра
        KonsolTD(i) = "^^^^--------------------Сетевая игра------------------^"
        ' The first group header takes index 0, so chat becomes index 1. The network group fills
        ' indices 1 to 117, because the next header is written at index 118, as counted from the
        ' increments below.
        i += 1
        ' The word String in the values field marks a free-text argument. Min and max stay empty
        ' because there is no numeric range.
        KonsolTD(i) = "chat^^^String^Отправляет сообщение в игровой чат^Отправляет сообщение в игровой чат"
        i += 1
        ' A command that takes no argument leaves min, max and values all empty. It still keeps
        ' all five carets so the two descriptions stay in fields five and six.
        KonsolTD(i) = "g_kill^^^^Мгновенная смерть игрока^Убивает персонажа"
        i += 1
        ' g_restart and g_restart_fast share a prefix but are separate records with separate
        ' indices. Nothing in this method groups or matches names by prefix, so each variant of a
        ' command must be written out as its own full record.
        KonsolTD(i) = "g_restart^^^^Рестарт^Рестарт"
        i += 1
        KonsolTD(i) = "g_restart_fast^^^^Быстрый рестарт^Быстрый рестарт"
        i += 1
        ' The short and long texts need not match. Here the short text names the mode in Russian
        ' while the long text uses its English identifier. Both are free text, but neither may
        ' hold a caret, because a caret would split the text into an extra field and push the long
        ' text out of field six.
        KonsolTD(i) = "g_swapteams^^^^Смена команд местами в Охоте за Артефактом^Меняет команды местами в режиме ArtefactHunt"
        i += 1
        KonsolTD(i) = "get_server_address^^^^Показать IP-адрес сервера^Выводит IP-адрес сервера"
        i += 1
        ' The name field holds the whole text as typed, prefix included. The next record's long
        ' text says the ra prefix and remote admin rights are required.
        KonsolTD(i) = "ra config_dump_all^^^^Загружает дампы параметров^Загружает дампы параметров конфигурации всех подключенных к серверу игроков."
        i += 1
        KonsolTD(i) = "ra screenshot_all^^^^Загружает скриншоты со всех игроков^Загружает скриншоты со всех игроков, подключенных к сеерверу. Необходим префикс ra и права удаленного администратора"
        i += 1
        ' The word String only marks that some free text follows the command and says nothing
        ' about its form. That this command needs a session identifier is stated only in the two
        ' descriptions, and make_screenshot below follows the same pattern.
        KonsolTD(i) = "make_config_dump^^^String^Загружает конфиг-дамп с игрока с указанным идентификатором сессии^Загружает конфиг-дамп с игрока с указанным идентификатором сессии"
        i += 1
        KonsolTD(i) = "make_screenshot^^^String^Загружает скриншот с игрока с указанным идентификатором сессии^Загружает скриншот с игрока с указанным идентификатором сессии"
        i += 1
        ' Single quotes inside a Visual Basic string literal are plain text and do not start a
        ' comment. They can be used freely in descriptions.
        KonsolTD(i) = "mm_mm_net_srv_dedicated^^^on/off^Опция 'Выделенный сервер'^Опция 'Выделенный сервер'"
        i += 1
        ' on/off is one of several two-choice spellings in this list, and 0/1 and 1/0 also appear
        ' further down. Each literal is stored exactly as typed, in the order typed, so the first
        ' listed choice is 0 in a 0/1 record and 1 in a 1/0 record.
        KonsolTD(i) = "mm_net_con_publicserver^^^on/off^Опция 'Интернет-сервер'^Опция 'Интернет-сервер'"
        i += 1
        ' A numeric setting puts its lower and upper bounds in fields two and three and leaves the
        ' values field empty. Here that is 1 to 32.
        KonsolTD(i) = "mm_net_con_spectator^1^32^^Опция 'Количество наблюдателей'^Опция 'Количество наблюдателей'"
        i += 1
        KonsolTD(i) = "mm_net_con_spectator_on^^^on/off^Опция 'Наблюдатель'.^Опция 'Наблюдатель'. Включение этой опции не дает возможности играть на невыделенном сервере, на экран выводится надпись 'Server works in spectrator mode'"
        i += 1
        KonsolTD(i) = "mm_net_player_name^^^String^Опция 'Ник'^Опция 'Ник'"
        i += 1
        ' A setting with fixed choices lists them in the values field, separated by slashes, and
        ' leaves min and max empty.
        KonsolTD(i) = "mm_net_srv_gamemode^^^st_deathmatch/st_team_deathmatch/st_artefacthunt/st_capture_the_artefact^Опция 'Режим'^Опция 'Режим'"
        i += 1
        ' Whole-number settings such as this player limit of 2 to 32 write plain integer bounds. A
        ' minimum above 0 is kept as written, so 2 is the smallest value the range describes, not
        ' 0 or 1.
        KonsolTD(i) = "mm_net_srv_maxplayers^2^32^^Опция 'Макс. игроков'^Опция 'Макс. игроков'"
        i += 1
        KonsolTD(i) = "mm_net_srv_name^^^String^Опция 'Имя сервера'^Опция 'Имя сервера'"
        i += 1
        ' These three choices are stored as a 0 to 2 range, not a values list. The meaning of 0, 1
        ' and 2 appears only in the long description.
        KonsolTD(i) = "mm_net_srv_reinforcement_type^0^2^^'Опции рождения'^'Опции рождения': 0 - Рождение, 1 - Подкрепление, 2 - Захват артефакта"
        i += 1
        ' Fractional settings write three decimals, as in 0.000 to 100.000 here. No field in the
        ' record states whether a setting is whole or fractional, so the way the bounds are
        ' written is the only mark of which kind it is.
        KonsolTD(i) = "mm_net_weather_rateofchange^0.000^100.000^^Опция 'Коэф. изменения погоды'^Опция 'Коэф. изменения погоды'"
        i += 1
        ' The six mm_net_filter records are plain on/off switches whose short and long texts
        ' repeat the same menu label. They are written one after another, so they take six
        ' consecutive indices, 21 to 26.
        KonsolTD(i) = "mm_net_filter_empty^^^on/off^Фильтр 'Пустой'^Фильтр 'Пустой'"
        i += 1
        KonsolTD(i) = "mm_net_filter_full^^^on/off^Фильтр 'Полный'^Фильтр 'Полный'"
        i += 1
        KonsolTD(i) = "mm_net_filter_listen^^^on/off^Фильтр 'Не выделенные'^Фильтр 'Не выделенные'"
        i += 1
        KonsolTD(i) = "mm_net_filter_pass^^^on/off^Фильтр 'С паролем'^Фильтр 'С паролем'"
        i += 1
        KonsolTD(i) = "mm_net_filter_wo_ff^^^on/off^Фильтр 'Без огня союзников'^Фильтр 'Без огня союзников'"
        i += 1
        KonsolTD(i) = "mm_net_filter_wo_pass^^^on/off^Фильтр 'Баз пароля'^Фильтр 'Баз пароля'"
        i += 1
        KonsolTD(i) = "name^^^String^Ваш ник в игре^Устанавливает ник в сетевой игре"
        i += 1
        KonsolTD(i) = "net_cl_clearstats^^^^Очищает сетевую статистику клиента^Очищает сетевую статистику клиента"
        i += 1
        ' Like mm_net_srv_reinforcement_type, this setting is a 0 to 2 range, but neither text
        ' says what 0, 1 or 2 select. The format has no place for per-value meanings except the
        ' long text, so none are recorded here.
        KonsolTD(i) = "net_cl_icurvetype^0^2^^Тип интерполяции передвижения объектов между обновлениями во время игры^Тип интерполяции передвижения объектов между обновлениями во время игры"
        i += 1
        ' Bounds are stored as signed text exactly as written, so a negative minimum such as
        ' -1.000 is valid here.
        KonsolTD(i) = "net_cl_interpolation^-1.000^1.000^^Параметр, влияющий на интерполяцию передвижения объектов^Параметр, влияющий на интерполяцию передвижения объектов"
        i += 1
        ' Backslashes are literal in Visual Basic strings, so a path like logs\net_cl_log.log
        ' needs no escaping.
        KonsolTD(i) = "net_cl_log_data^^^on/off^Включить лог клиента^Запись информации клиента в специальный лог-файл logs\net_cl_log.log"
        i += 1
        KonsolTD(i) = "net_cl_resync^^^^Выполняет принудительную синхронизацию времени^Выполняет принудительную синхронизацию времени"
        i += 1
        ' The 36-byte threshold is prose inside the long text, not a bound. The min and max fields
        ' stay empty because the command is an on/off switch.
        KonsolTD(i) = "net_compressor_enabled^^^on/off^Включает компрессию трафика^Включает компрессию трафика для сообщений, больших 36 байт"
        i += 1
        KonsolTD(i) = "net_compressor_gather_stats^^^on/off^Сбор статистики компрессии трафика^Сбор статистики компрессии трафика"
        i += 1
        ' The long description is empty. The trailing caret is still required so the record has
        ' all six fields.
        KonsolTD(i) = "net_compressor_status^^^info/info_full^Выводит статистику компрессора трафика^"
        i += 1
        ' The four net_dbg_dump records are on/off switches. The read and write variants carry the
        ' same short text, so only their names and their long texts, which mention loading versus
        ' saving, tell them apart.
        KonsolTD(i) = "net_dbg_dump_export_obj^^^on/off^Вывод отладочных сообщений по экспорту объектов^Вывод отладочных сообщений по экспорту объектов для передачи по сети в лог"
        i += 1
        KonsolTD(i) = "net_dbg_dump_import_obj^^^on/off^Вывод отладочных сообщений по импорту объектов^Вывод отладочных сообщений по импорту объектов для передачи по сети в лог"
        i += 1
        KonsolTD(i) = "net_dbg_dump_update_read^^^on/off^Вывод отладочных сообщений по чтению объектов^Вывод отладочных сообщений по чтению объектов при передаче по сети или загрузке и создании игры в лог"
        i += 1
        KonsolTD(i) = "net_dbg_dump_update_write^^^on/off^Вывод отладочных сообщений по чтению объектов^Вывод отладочных сообщений по чтению объектов при передаче по сети или сохранении игры в лог"
        i += 1
        ' The long text gives the unit as milliseconds, so the range 0 to 64 spans no pause at all
        ' up to 64 ms after each server update. Units have no field of their own and appear only
        ' in descriptions like this one.
        KonsolTD(i) = "net_dedicated_sleep^0^64^^Сон сервера^Количество миллисекунд, на которые выделенный сервер 'заснёт' после своего обновления"
        i += 1
        KonsolTD(i) = "net_sv_clearstats^^^^Очищает сетевую статистику каждого клиента^Очищает сетевую статистику каждого клиента"
        i += 1
        KonsolTD(i) = "net_sv_log_data^^^on/off^Запись информации сервера в специальный лог-файл^Запись информации сервера в специальный лог-файл logs\net_sv_log.log"
        i += 1
        ' The range 0 to 10 bounds a count of queued messages. The long text describes two uses of
        ' the number, a queue threshold and a count of failed attempts, but the record carries
        ' just the one pair of bounds.
        KonsolTD(i) = "net_sv_pending_lim^0^10^^Порог количества сообщений в очереди^Порог количества сообщений в очереди, в случае превышения которого считается, что клиент не отвечает. После указанного количества неудачных попыток связь считается разорванной."
        i += 1
        KonsolTD(i) = "net_sv_update_rate^1^100^^Частота обновления сервера^Частота обновления сервера"
        i += 1
        KonsolTD(i) = "sv_activated_return^^^0/1^Включает возврат артефакта активацией^Включает возврат артефакта активацией "
        i += 1
        ' Multi-part arguments still use the single word String. The values field has no way to
        ' describe several parts, so the map name and version this command expects are spelled out
        ' only in the long text, in angle brackets.
        KonsolTD(i) = "sv_addmap^^^String^Добавляет карту в список автосмены^Добавляет карту в список автосмены <имя карты> <версия>"
        i += 1
        KonsolTD(i) = "sv_anomalies_enabled^^^0/1^Аномалии^Включает аномалии"
        i += 1
        KonsolTD(i) = "sv_anomalies_length^0^180^^Время аномалий^Устанавливает время работы каждого набора аномалий"
        i += 1
        KonsolTD(i) = "sv_artefect_respawn_delta^0^600^^Перерыв перед появлением артефакта^Устанавливает время, которое проходит с момента доставки артефакта на базу до появления нового артефакта"
        i += 1
        ' The long text gives seconds as the unit, so the range 0 to 300 covers up to five
        ' minutes. The neighbouring artefact timers, 0 to 600 and 0 to 180, state no unit in their
        ' texts.
        KonsolTD(i) = "sv_artefact_returning_time^0^300^^Перерыв перед возвращением артефакта^Устанавливает время в секундах, через которое артефакт будет возвращен на базу, если его выронили (в режиме CTA)"
        i += 1
        ' Records with no real description repeat the command name as the short text and put a
        ' fixed placeholder phrase in the long text. They still fill all six fields, so they have
        ' the same shape as any other record. sv_invincible_time and many graphics settings below
        ' follow this pattern.
        KonsolTD(i) = "sv_artefact_spawn_force^^^0/1^sv_artefact_spawn_force^Описания нет"
        i += 1
        KonsolTD(i) = "sv_artefact_stay_time^0^180^^Время существования артефакта^Устанавливает время, по истечении которого артефакт уничтожается, если его никто не подобрал с момента появления или потери игроком"
        i += 1
        ' The lower bound is 1, so this limit cannot describe zero artefacts. sv_fraglimit and
        ' sv_timelimit further down have ranges that start at 0.
        KonsolTD(i) = "sv_artefacts_count^1^100^^Лимит артефактов^Устанавливает лимит артефактов"
        i += 1
        KonsolTD(i) = "sv_auto_team_balance^^^0/1^Автобаланс команд^Включает автоматическое рапределение игроков по командам для сохранения баланса"
        i += 1
        KonsolTD(i) = "sv_auto_team_swap^^^0/1^Смена команд в каждом раунде^Включает автоматическую смену команд местами после завершения матча"
        i += 1
        ' The three ban commands each hold one String field, even though their long texts name two
        ' parts, a target and a number of seconds. As with sv_addmap, the argument structure is
        ' found only in the prose.
        KonsolTD(i) = "sv_banplayer^^^String^Бан игрока^Выполняет бан указанного игрока на указанное количество секунд"
        i += 1
        KonsolTD(i) = "sv_banplayer_by_digest^^^String^Бан игрока по хеш-коду^Выполняет бан указанного хеш-кода на указанное количество секунд <хеш-код> <время в секундах>"
        i += 1
        KonsolTD(i) = "sv_banplayer_ip^^^String^Бан игрока по IP^Выполняет бан указанного IP-адреса на указанное количество секунд <время в секундах>"
        i += 1
        KonsolTD(i) = "sv_bearercantsprint^^^0/1^Возможность бежать с артефактом^Запрещает передвигаться спринтом игроку, несущему артефакт"
        i += 1
        ' This record and mm_net_srv_gamemode both choose a game mode, but they use different
        ' value tokens: short mode codes here and st_ names there. Each record carries its own
        ' list, and this method neither shares nor compares them.
        KonsolTD(i) = "sv_changegametype^^^tdm/dm/cta/ah^Изменить тип игры^Изменяет режим игры"
        i += 1
        ' The note that stock maps use version 1.0 is part of the long text only. The record marks
        ' the argument as String, so the version requirement appears nowhere else.
        KonsolTD(i) = "sv_changelevel^^^String^Изменить карту^Изменяет карту. После имени карты необходимо указать ее версию; все штатные карты имеют версию 1.0"
        i += 1
        KonsolTD(i) = "sv_changelevelgametype^^^String^Изменяет карту и режим игры^Изменяет карту и режим игры <имя карты> <версия> <режим>"
        i += 1
        ' The long text puts this range in minutes, so 0 to 60 allows up to one hour of kept
        ' statistics. sv_dmgblocktime below uses seconds for its 0 to 600, so equal-looking
        ' numbers in different records can stand for different units.
        KonsolTD(i) = "sv_client_reconnect_time^0^60^^Время в минутах, в течение которого на сервере хранится статистика отсоединившихся игроков^Время в минутах, в течение которого на сервере хранится статистика отсоединившихся игроков"
        i += 1
        KonsolTD(i) = "sv_console_update_rate^1^100^^Скорость обновления консоли^Частота обновления консоли выделенного сервера"
        i += 1
        KonsolTD(i) = "sv_dmgblockindicator^^^0/1^Включает отображение индикаторов неуязвимости^Включает отображение индикаторов неуязвимости"
        i += 1
        KonsolTD(i) = "sv_dmgblocktime^0^600^^Время неуязвимости игрока^Устанавливает время в секундах, в течение которого игроки неуязвимы после рождения"
        i += 1
        KonsolTD(i) = "sv_dump_online_statistics^^^^Записывает текущую статистику в дамп^Записывает текущую статистику в дамп"
        i += 1
        KonsolTD(i) = "sv_dump_online_statistics_period^0^60^^Устанавливает период обновления дампа статистики^Устанавливает период обновления дампа статистики"
        i += 1
        ' The short text gives the unit as seconds, so the upper bound 3600 is one hour.
        ' sv_warm_up at the end of this group uses the same 0 to 3600 range.
        KonsolTD(i) = "sv_forcerespawn^0^3600^^Принудительно рождать через время в секундах^Включает принудительное рождение мертвых игроков"
        i += 1
        KonsolTD(i) = "sv_fraglimit^0^100^^Лимит фрагов^Устанавливает лимит фрагов"
        i += 1
        KonsolTD(i) = "sv_friendly_indicators^^^0/1^Флажок над головой дружественных игроков^Включает отображение индикаторов союзников"
        i += 1
        KonsolTD(i) = "sv_friendly_names^^^0/1^Имёна над головой дружественных игроков^Включает отображение ников союзников"
        i += 1
        ' This coefficient runs from 0.000 to 2.000, so it can go above 1.000. Ranges are not held
        ' to a 0-to-1 scale, even for multipliers.
        KonsolTD(i) = "sv_friendlyfire^0.000^2.000^^Коэффициент повреждения дружественных игроков^Устанавливает коэффициент повреждений, которые получают игроки от союзников"
        i += 1
        KonsolTD(i) = "sv_hail_to_winner_time^0^60^^Время на приветствие победителя^Устанавливает время, в течение которого после завершения матча отображается приветствие победившей команды"
        i += 1
        KonsolTD(i) = "sv_invincible_time^0^60^^sv_invincible_time^Описания нет"
        i += 1
        KonsolTD(i) = "sv_kick^^^String^Выбрасывает игрока^Выбрасывает игрока с указанным ником/идентификатором сессии"
        i += 1
        KonsolTD(i) = "sv_listmaps^^^^Список карт^Выводит список автосмены карт"
        i += 1
        KonsolTD(i) = "sv_listplayers^^^^Список игроков^Выводит список игроков, подключенных к серверу"
        i += 1
        KonsolTD(i) = "sv_listplayers_banned^^^^Список забаненных игроков^Выводит список забаненых игроков"
        i += 1
        ' The long text adds a rule the fields cannot hold: after 5 breaches of the limit the
        ' player is dropped. Only the ping bound itself, 1 to 2000, is in the min and max fields.
        KonsolTD(i) = "sv_max_ping_limit^1^2000^^Максимальный пинг^Устанавливает лимит пинга, при превышении которого игроку показывается предупреждение. После 5 превышений этого лимита игрок автоматически выбрасывается"
        i += 1
        KonsolTD(i) = "sv_nextanomalyset^^^^Активировать следующую аномалию^Активирует следующий набор аномалий на карте"
        i += 1
        KonsolTD(i) = "sv_nextmap^^^^Следующая карта^Изменяет карту на следующую из списка автосмены"
        i += 1
        KonsolTD(i) = "sv_pda_hunt^^^0/1^Давать бонус (100р) за подобранный хабар^Активирует раздачу бонусных денег за поднятые рюкзаки убитых врагов"
        i += 1
        KonsolTD(i) = "sv_prevmap^^^^Предыдущая карта^Изменяет карту на предудущую из списка автосмены"
        i += 1
        ' Here the minimum -1 carries its own meaning: the long text says it stops respawning. The
        ' range is therefore not just a duration from 0.
        KonsolTD(i) = "sv_reinforcement_time^-1^3600^^Устанавливает время, в течение которого убитые игроки ждут рождения в режиме AH^Устанавливает время, в течение которого убитые игроки ждут рождения в режиме AH. Значение -1 запрещает повторное рождение"
        i += 1
        ' These are the same three numbers as a range would give, but written as a values list.
        ' Each choice then stands on its own, and its meaning is spelled out in the long text.
        KonsolTD(i) = "sv_remove_corpse^^^-1/0/1^Устанавливает режим уборки тел мертвых игроков^Устанавливает режим уборки тел мертвых игроков: -1 - не убирать никогда, 0 - убирать через некоторое время после рождения, 1 - убирать сразу после рождения"
        i += 1
        ' This record and the corpse record before it share the -1/0/1 list. Each long text gives
        ' the three choices its own meaning, timed from respawn in one record and from death in
        ' the other.
        KonsolTD(i) = "sv_remove_weapon^^^-1/0/1^Устанавливает режим уборки оружия убитых игроков^Устанавливает режим уборки оружия убитых игроков: -1 - не убирать никогда, 0 - убирать через некоторое время после смерти, 1 - убирать сразу после смерти"
        i += 1
        KonsolTD(i) = "sv_return_to_base^^^^Возвращает всех игроков на свои базы^Возвращает всех игроков на свои базы (в режимах AH и CTA)"
        i += 1
        KonsolTD(i) = "sv_returnplayers^^^0/1^Возвращение игроков на базу^Включает возврат всех игроков на свои базы после доставки артефакта на базу"
        i += 1
        ' Integer bounds can be large. This one is 60000, and the sv_startteammoney records reach
        ' 1000000. Because bounds are text, their size makes no difference to how the record is
        ' stored.
        KonsolTD(i) = "sv_rpoint_freeze_time^0^60000^^sv_rpoint_freeze_time^Описания нет"
        i += 1
        KonsolTD(i) = "sv_saveconfigs^^^0/1^Включает сохренение загруженных конфиг-дампов^Включает сохренение загруженных конфиг-дампов"
        i += 1
        KonsolTD(i) = "sv_savescreenshots^^^0/1^Включает сохранение загруженных скриншотов^Включает сохранение загруженных скриншотов"
        i += 1
        ' Two decimals are used here instead of three. The format fixes no precision, so 0.00 and
        ' 23.59 are kept with exactly the digits shown.
        KonsolTD(i) = "sv_setenvtime^0.00^23.59^^Устанавливает время суток в игре^Устанавливает время суток в игре"
        i += 1
        ' This list has eight entries, each a single token with no spaces. Entries may be plain
        ' words, as here, or st_ style tokens, as in the game mode list above.
        KonsolTD(i) = "sv_setweather^^^map/night/morning/day/tuman/rain/evening/sun_shafts^Устанавливает погоду^Устанавливает погоду"
        i += 1
        KonsolTD(i) = "sv_shieldedbases^^^0/1^Включает неуязвимость игроков на своих базах в режимах AH и CTA^Включает неуязвимость игроков на своих базах в режимах AH и CTA"
        i += 1
        KonsolTD(i) = "sv_show_player_scores_time^1^20^^sv_show_player_scores_time^Описания нет"
        i += 1
        ' The spectator records leave the long description empty, and the trailing caret keeps the
        ' field count at six.
        KonsolTD(i) = "sv_spectr_firsteye^^^0/1^Наблюдатель от первого лица^"
        i += 1
        KonsolTD(i) = "sv_spectr_freefly^^^0/1^Наблюдатель в свободном полете^"
        i += 1
        KonsolTD(i) = "sv_spectr_freelook^^^0/1^Наблюдатель от третьего лица^"
        i += 1
        KonsolTD(i) = "sv_spectr_lookat^^^0/1^Наблюдатель привязанный^"
        i += 1
        KonsolTD(i) = "sv_spectr_teamcamera^^^0/1^Наблюдатель только своей команды^"
        i += 1
        ' The name field can carry a fixed argument. The two sv_startteammoney records differ only
        ' by the team number after the space, and the long texts name the side each one sets.
        KonsolTD(i) = "sv_startteammoney 1^0^1000000^^Устанавливает количество стартовых денег^Устанавливает количество стартовых денег для свободы"
        i += 1
        KonsolTD(i) = "sv_startteammoney 2^0^1000000^^Устанавливает количество стартовых денег^Устанавливает количество стартовых денег для наеников"
        i += 1
        KonsolTD(i) = "sv_satistic_collect^^^0/1^Включает ведение расширенной статистики^Включает ведение расширенной статистики"
        i += 1
        KonsolTD(i) = "sv_statistic_save^^^^Сохранение статистики^Включает ведение расширенной статистики"
        i += 1
        KonsolTD(i) = "sv_status^^^^Загружает конфиг all_server_settings.ltx^Загружает конфиг all_server_settings.ltx"
        i += 1
        KonsolTD(i) = "sv_teamkill_limit^0^100^^Устанавливает максимальное количество союзников, которое игроки могут убить^Устанавливает максимальное количество союзников, которое игроки могут убить"
        i += 1
        ' This switch depends on sv_teamkill_limit two records above, but that link is stated only
        ' in the long text. The two records are stored independently, so reordering or removing
        ' one leaves the other unchanged.
        KonsolTD(i) = "sv_teamkill_punish^^^0/1^Активирует автоматическое выбрасывание игроков^Активирует автоматическое выбрасывание игроков, которые убили столько союзников, сколько установлено параметром sv_teamkill_limit"
        i += 1
        KonsolTD(i) = "sv_timelimit^0^180^^Лимит времени^Устанавливает лимит времени матча"
        i += 1
        KonsolTD(i) = "sv_unbanplayer^^^String^Снимает бан с игрока^Снимает бан с игрока с указанным идентификатором"
        i += 1
        KonsolTD(i) = "sv_unbanplayer_ip^^^String^Снимает бан с IP-адреса^Снимает бан с указанного IP-адреса"
        i += 1
        ' The range 0 to 255 is kept as plain integer bounds. What the individual values select is
        ' not described; the long text says only that the setting controls which voting items are
        ' allowed.
        KonsolTD(i) = "sv_vote_enabled^0^255^^Возможность голосования^Контролирует разрешенные пункты голосования"
        i += 1
        ' This list is written 1/0 rather than 0/1, so its first choice is 1. The order is kept
        ' exactly as typed.
        KonsolTD(i) = "sv_vote_participants^^^1/0^Отключает учет голосов непроголосовавших игроков^Отключает учет голосов непроголосовавших игроков"
        i += 1
        ' The share is stored as 0.000 to 1.000 although the texts speak of a percentage. A quota
        ' of half the players therefore corresponds to 0.500 within this range.
        KonsolTD(i) = "sv_vote_quota^0.000^1.000^^Процент для успешного голосования^Устанавливает процент игроков, по достижении которого голосование считается успешным"
        i += 1
        ' The minimum here is 0.500, not zero. A fractional lower bound is written the same way as
        ' a fractional upper one.
        KonsolTD(i) = "sv_vote_time^0.500^10.000^^Время на голосование^Устанавливает время голосования"
        i += 1
        KonsolTD(i) = "sv_votestop^^^^Анулирование голосования^Останавливает текущее голосование"
        i += 1
        KonsolTD(i) = "sv_warm_up^0^3600^^Время на разминку в мультиплеере^Устанавливает время разминки в секундах"
        i += 1
        ' Group header record: the name, min, max and values fields are empty, the dashed title
        ' sits in the short-text field, and the long text is empty. The empty name is what tells
        ' it apart from a command.
        KonsolTD(i) = "^^^^----------------Основные и игровые опции------------------------^"
        ' The general-options header sits at index 118, so this increment leaves i at 119, the
        ' index of ai_use_torch_dynamic_lights. This group fills indices 119 to 163.
        i += 1
        KonsolTD(i) = "ai_use_torch_dynamic_lights^^^1/0^Опция 'Фонарики NPC'^Опция 'Фонарики NPC'"
        i += 1
        ' beclient and beserver take no argument and carry only the placeholder description. They
        ' keep the full six-field shape, so they line up with the other records.
        KonsolTD(i) = "beclient^^^^beclient^Описания нет"
        i += 1
        KonsolTD(i) = "bemsg^^^1/0^Включает вывод сообщений BattlEye^Включает вывод сообщений BattlEye"
        i += 1
        KonsolTD(i) = "beserver^^^^beserver^Описания нет"
        i += 1
        ' cam_inert and cam_slide_inert share the range 0.000 to 1.000. The second record's long
        ' text explains the setting in more depth, and its short text differs only by the note in
        ' parentheses.
        KonsolTD(i) = "cam_inert^0.000^1.000^^Управляет инертностью камеры^Управляет инертностью камеры"
        i += 1
        KonsolTD(i) = "cam_slide_inert^0.000^1.000^^Управляет инертностью камеры (второй параметр)^Второй параметр, контролирующий инертность камеры. Чем больше значение, тем больше будут сглаживаться резкие движения мыши"
        i += 1
        KonsolTD(i) = "cdkey^^^String^Устанавливает CD-Key^Устанавливает CD-Key"
        i += 1
        ' Long texts have no length limit in this format. This one runs to several sentences and
        ' names another command, cfg_save, which is the next record. Apart from the caret, and a
        ' double quote that would end the literal, any character may appear.
        KonsolTD(i) = "cfg_load^^^String^Загрузка конфиг. файла^Загружает конфигурационный файл заданного названия из той же папки, что и User.ltx (app_data). Файл должен находиться там в момент запуска игры, иначе загрузить его не удастся. В случае, если при запуске игры рядом с user.ltx не было этого файла, используйте команду cfg_save, затем запишите в сохраненный файл нужный конфиг и загрузите его"
        i += 1
        KonsolTD(i) = "cfg_save^^^String^Сохранение конфиг. файла^Сохраняет текущие параметры конфигурации в новый .ltx файл с указанным вами именем в папку, где находится User.ltx"
        i += 1
        KonsolTD(i) = "check_for_updates^^^^Проверяет наличие новых патчей в сети^Проверяет наличие новых патчей в сети"
        i += 1
        KonsolTD(i) = "cl_cod_pickup_mode^^^1/0^Активирует особый режим подбора предметов^Активирует особый режим подбора предметов"
        i += 1
        KonsolTD(i) = "cl_dynamiccrosshair^^^1/0^Динамический прицел^Опция 'Динамический прицел'"
        i += 1
        ' cl_voteno and cl_voteyes take no argument, while cl_votestart between them takes a
        ' String. The voting commands do not share one shape, so each record states its own
        ' argument kind.
        KonsolTD(i) = "cl_voteno^^^^Голосовать 'Против'^Голосовать 'Против'"
        i += 1
        KonsolTD(i) = "cl_votestart^^^String^Начинает голосование^Начинает голосование"
        i += 1
        KonsolTD(i) = "cl_voteyes^^^^Голосовать 'За'^Голосовать 'За'"
        i += 1
        KonsolTD(i) = "clear_log^^^^Очищает лог консоли^Очищает лог консоли"
        i += 1
        ' The minimum here is 0.010, so the range excludes zero. The long text explains the
        ' setting as a key response time.
        KonsolTD(i) = "con_sensitive^0.010^1.000^^Чувствительность консоли к нажатиям клавиш^Чувствительность консоли к нажатиям клавиш (время срабатывания клавиш)"
        i += 1
        KonsolTD(i) = "default_controls^^^^Возвращает всем клавишам действия по умолчанию^Возвращает всем клавишам действия по умолчанию"
        i += 1
        KonsolTD(i) = "disconnect^^^^Завершает текущую игру^Завершает текущую игру и открывает главное меню (закрывает соединение)"
        i += 1
        KonsolTD(i) = "draw_downloads^^^1/0^Включает отображение статистики.^Включает отображение статистики загружаемых конфиг-дампов и скриншотов, когда консоль закрыта."
        i += 1
        KonsolTD(i) = "flush^^^^Сохраняет лог в файл \logs\xray_.log^Сохраняет лог в файл \logs\xray_.log"
        i += 1
        KonsolTD(i) = "g_always_run^^^on/off^Включить постоянный бег^Активирует передвижение бегом по умолчанию (не путать со спринтом)"
        i += 1
        KonsolTD(i) = "g_autopickup^^^on/off^Автоподбор предметов^Включает режим автоподбора предметов"
        i += 1
        KonsolTD(i) = "g_backrun^^^on/off^Возможность передвижения спиной бегом^Включает возможность бега задом наперед"
        i += 1
        KonsolTD(i) = "g_corpsenum^0^100^^Максимальное количество трупов^Устанавливает максимальное количество трупов, принадлежащих одному игроку"
        i += 1
        KonsolTD(i) = "g_dynamic_music^^^on/off^Опция 'Динамическая музыка'^Опция 'Динамическая музыка'"
        i += 1
        ' The four values are listed in the same order as the four level names in the long text.
        ' The first value matches the first name, the second matches the second, and so on, so
        ' both lists must keep that order if either is edited.
        KonsolTD(i) = "g_game_difficulty^^^gd_novice/gd_stalker/gd_veteran/gd_master^Уровень сложности в игровом меню^Опция 'Уровень сложности': новичок, сталкер, ветеран, мастер соответственно"
        i += 1
        KonsolTD(i) = "g_important_save^^^on/off^Включает автосохранение^Включает автосохранение"
        i += 1
        KonsolTD(i) = "help^^^^Выводит список всех консольных команд^Выводит список всех консольных команд"
        i += 1
        KonsolTD(i) = "hide^^^^Выводит список всех консольных команд^Скрывает консоль"
        i += 1
        KonsolTD(i) = "hud_crosshair^^^on/off^Опция 'Показывать прицел'^Опция 'Показывать прицел'"
        i += 1
        KonsolTD(i) = "hud_crosshair_dist^^^on/off^Опция 'Дистанция до цели'^Опция 'Дистанция до цели'"
        i += 1
        KonsolTD(i) = "hud_info^^^on/off^Опция 'Распознавание NPC'^Опция 'Распознавание NPC'"
        i += 1
        KonsolTD(i) = "hud_weapon^^^on/off^Опция 'Показывать оружие'^Опция 'Показывать оружие'"
        i += 1
        KonsolTD(i) = "input_exclusive_mode^^^^Включает автоматический ввод команд.^Включает автоматический ввод команд. Проще говоря, вам не потребуется нажимать Enter для ввода команды."
        i += 1
        ' Records stay in the order they are written, and this method does no sorting. bind_list
        ' therefore sits after input_exclusive_mode at index 154, not among the other names near
        ' the start of the group.
        KonsolTD(i) = "bind_list^^^^Выводит список всех действий, на которые можно назначить клавиши^Выводит список всех действий, на которые можно назначить клавиши"
        i += 1
        KonsolTD(i) = "load^^^String^Загружает сохраненную игру с указанным именем^Загружает сохраненную игру с указанным именем"
        i += 1
        KonsolTD(i) = "load_last_save^^^^Загружает последнюю сохраненную игру^Загружает последнюю сохраненную игру"
        i += 1
        KonsolTD(i) = "main_menu^^^on/off^Отключает графический интерфейс^Отключает графический интерфейс"
        i += 1
        KonsolTD(i) = "mouse_invert^^^on/off^Инвертировать Мышь^Инвертирование мыши"
        i += 1
        ' The range 0.001 to 0.600 starts just above zero and stops well below 1. Bounds are
        ' chosen for each record and are not scaled to a common range.
        KonsolTD(i) = "mouse_sens^0.001^0.600^^Чувствительность Мыши^Чувствительность мыши"
        i += 1
        KonsolTD(i) = "save^^^String^Сохраняет текущую игру^Сохраняет текущую игру под указанным именем"
        i += 1
        KonsolTD(i) = "screenshot^^^^Сохраняет скриншот в папку screenshots^Сохраняет скриншот в папку screenshots"
        i += 1
        KonsolTD(i) = "stat_memory^^^^Выводит статистику использования памяти^Выводит статистику использования памяти"
        i += 1
        ' This is the last record of the general group, at index 163. The graphics header follows
        ' at 164.
        KonsolTD(i) = "wpn_aim_toggle^^^1/0^Активирует опцию, при которой режим прицеливания сохраняется при отжатой ПКМ^Активирует опцию, при которой режим прицеливания сохраняется при отжатой ПКМ"
        i += 1
        ' Header record for the graphics group, with the same empty fields as the other headers.
        KonsolTD(i) = "^^^^---------------Графические опции-----------------------^"
        i += 1
        ' The graphics header took index 164, so vid_restart is index 165 and opens the graphics
        ' group, which fills indices 165 to 275. It takes no argument and leaves its long text
        ' empty, relying on the trailing caret to keep six fields.
        KonsolTD(i) = "vid_restart^^^^Перезапускает графический движок^"
        i += 1
        ' Values are separated only by slashes, so the WxH resolution strings are fine as they
        ' are. A value that itself contained a slash would be split in two.
        KonsolTD(i) = "vid_mode^^^800x600/1024x768/1152x854/1280x720/1280x768/1280x800/1280x960/1280x1024/1920x1080/1920x1200^Разрешение^"
        i += 1
        KonsolTD(i) = "r1_detail_textures^^^1/0^Опция 'Детальные текстуры^Опция 'Детальные текстуры'"
        i += 1
        KonsolTD(i) = "r1_dlights^^^1/0^Включить\выключить динамические источники света^Включить\выключить динамические источники света, влияет только на фонарики"
        i += 1
        KonsolTD(i) = "r1_dlights_clip^10.000^150.000^^Устанавливает радиус отображения источников света^Устанавливает радиус отображения(дальность видимости) динамических источников света"
        i += 1
        KonsolTD(i) = "r1_fog_luminance^0.200^5.000^^Устанавливает яркость тумана^Устанавливает яркость тумана"
        i += 1
        KonsolTD(i) = "r1_glows_per_frame^2^32^^Контролирует максимальное число источников света^Контролирует максимальное число источников света"
        i += 1
        KonsolTD(i) = "r1_lmodel_lerp^0.000^0.333^^Управляет Линейной Интерполяцией освещения^Управляет Линейной Интерполяцией освещения"
        i += 1
        KonsolTD(i) = "r1_pps_u^-1.000^1.000^^Контролирует значение Per Pixel Shader^Контролирует значение Per Pixel Shader"
        i += 1
        KonsolTD(i) = "r1_pps_v^-1.000^1.000^^Контролирует значение Per Pixel Shader^Контролирует значение Per Pixel Shader"
        i += 1
        ' r1_ssa_lod_a and r1_ssa_lod_b share the same 16.000 to 96.000 range and the same texts.
        ' Only the last letter of the name tells them apart.
        KonsolTD(i) = "r1_ssa_lod_a^16.000^96.000^^Контролирует уровень детализации(LOD) в игровом мире^Контролирует уровень детализации(LOD) в игровом мире"
        i += 1
        KonsolTD(i) = "r1_ssa_lod_b^16.000^96.000^^Контролирует уровень детализации(LOD) в игровом мире^Контролирует уровень детализации(LOD) в игровом мире"
        i += 1
        ' The long text here is repeated word for word on r2_tf_mipbias further down. The two
        ' records also share a range, -0.500 to 0.500.
        KonsolTD(i) = "r1_tf_mipbias^-0.500^0.500^^Контролирует mipmap LOD bias (детализация (LOD) для мип-уровней)^Контролирует mipmap LOD bias (детализация (LOD) для мип-уровней), которая влияет на чистоту текстур. (четкость и чистота текстур на расстоянии)"
        i += 1
        KonsolTD(i) = "r2_aa^^^1/0^Включает поддельного сглаживания^Включает поддельного сглаживания"
        i += 1
        KonsolTD(i) = "r2_aa_kernel^0.300^0.700^^Контролирует общую размытость поддельного сглаживания^Контролирует общую размытость поддельного сглаживания"
        i += 1
        KonsolTD(i) = "r2_allow_r1_lights^^^1/0^Позволяет DX8 освещению работать под моделью освещения DX9^Позволяет DX8 освещению работать под моделью освещения DX9 (Вкл/выкл дублирующих динамических источников света)"
        i += 1
        KonsolTD(i) = "r2_detail_bump^^^1/0^Включает детальный bump mapping^Включает детальный bump mapping"
        i += 1
        KonsolTD(i) = "r2_dof_enable^^^1/0^Включает эффект Depth Of Field^Включает эффект Depth Of Field"
        i += 1
        ' r2_dof_far starts at 0.000, while the focus, near and sky records that follow start at
        ' -10000.000. Neighbouring depth-of-field records therefore do not share one range, even
        ' though their upper bounds match.
        KonsolTD(i) = "r2_dof_far^0.000^10000.000^^Устанавливает расстояние до дальней плосктости для эффекта Depth Of Field^Устанавливает расстояние до дальней плосктости для эффекта Depth Of Field"
        i += 1
        KonsolTD(i) = "r2_dof_focus^-10000.000^10000.000^^Устанавливает фокус для эффекта Depth Of Field^Устанавливает фокус для эффекта Depth Of Field"
        i += 1
        KonsolTD(i) = "r2_dof_kernel^0.000^10.000^^Устанавливает ядро фильтра для эффекта Depth Of Field^Устанавливает ядро фильтра для эффекта Depth Of Field"
        i += 1
        KonsolTD(i) = "r2_dof_near^-10000.000^10000.000^^Устанавливает расстояние до ближней плоскости для эффекта Depth Of Field^Устанавливает расстояние до ближней плоскости для эффекта Depth Of Field"
        i += 1
        KonsolTD(i) = "r2_dof_sky^-10000.000^10000.000^^Устанавливает константу dof_params в шейдер^Устанавливает константу dof_params в шейдер"
        i += 1
        KonsolTD(i) = "r2_exp_donttest_shad^^^1/0^Включает тестирование на видимость объектов в тени^Включает тестирование на видимость объектов в тени"
        i += 1
        KonsolTD(i) = "r2_gi^^^1/0^Активирует глобальное освещение^Активирует глобальное освещение (Global Illumination). Крайне влияет на производительность"
        i += 1
        KonsolTD(i) = "r2_gi_clip^0.000^0.100^^Контролирует дальность просчета Глобального освещения^Контролирует дальность просчета (clip distance) Глобального освещения"
        i += 1
        ' r2_gi_depth and r2_gi_photons use integer bounds, 1 to 5 and 8 to 256, in a group where
        ' most bounds are fractional. The bound text alone shows which kind each setting is.
        KonsolTD(i) = "r2_gi_depth^1^5^^Контролирует глубину теней Глобального Освещения.^Контролирует глубину теней Глобального Освещения."
        i += 1
        KonsolTD(i) = "r2_gi_photons^8^256^^Контролирует интенсивность Глобального Освещения^Контролирует интенсивность Глобального Освещения"
        i += 1
        KonsolTD(i) = "r2_gi_refl^0.001^0.990^^Контролирует коэффициент отражения^Контролирует reflectivity(коэффициент отражения) Глобального Освещения"
        i += 1
        KonsolTD(i) = "r2_gloss_factor^0.000^10.000^^Устанавливает уровень Отражений/глянца на объектах^Устанавливает уровень Отражений/глянца на объектах"
        i += 1
        KonsolTD(i) = "r2_ls_bloom_fast^^^1/0^Включает расширенный эффект Bloom^Включает расширенный эффект Bloom"
        i += 1
        KonsolTD(i) = "r2_ls_bloom_kernel_b^0.010^1.000^^Определяет уровень затененности(дымки) от эффектов HDR и Bloom^Определяет уровень затененности(дымки) от эффектов HDR и Bloom"
        i += 1
        KonsolTD(i) = "r2_ls_bloom_kernel_g^01.000^7.000^^Четкость бликов^Четкость бликов"
        i += 1
        KonsolTD(i) = "r2_ls_bloom_kernel_scale^0.500^2.000^^Общая сила HDR^Общая сила HDR"
        i += 1
        KonsolTD(i) = "r2_ls_bloom_speed^0.000^100.000^^Контролирует скорость bloom-эффекта^Контролирует скорость bloom-эффекта"
        i += 1
        KonsolTD(i) = "r2_ls_bloom_threshold^0.000^1.000^^Контролирует общий уровень используемых световых эффектов (Bloom)^Контролирует общий уровень используемых световых эффектов (Bloom)"
        i += 1
        KonsolTD(i) = "r2_ls_depth_bias^-0.500^0.500^^Контролирует дальность освещения от источников^Контролирует дальность освещения от источников"
        i += 1
        KonsolTD(i) = "r2_ls_depth_scale^0.500^1.500^^Контролирует влияние освещения на тени^Контролирует влияние освещения на тени"
        i += 1
        KonsolTD(i) = "r2_ls_squality^0.500^1.000^^Опция 'Качество теней'^Опция 'Качество теней'"
        i += 1
        KonsolTD(i) = "r2_mblur^0.000^1.000^^Включает эффект Motion Blur.^Включает эффект Motion Blur. Работает только если при запуске с ключем –mblur."
        i += 1
        KonsolTD(i) = "r2_parallax_h^0.000^0.500^^Контролирует Parallax Mapping, который влияет на глубину поверхности текстур^Контролирует Parallax Mapping, который влияет на глубину поверхности текстур"
        i += 1
        KonsolTD(i) = "r2_slight_fade^0.200^1.000^^Дальность освещения^Дальность освещения(есть в меню)"
        i += 1
        KonsolTD(i) = "r2_soft_particles^^^1/0^То же, что и опция меню 'Мягкие частицы'^То же, что и опция меню 'Мягкие частицы'"
        i += 1
        KonsolTD(i) = "r2_soft_water^^^1/0^То же, что и опция меню 'Мягкая вода'^То же, что и опция меню 'Мягкая вода'"
        i += 1
        ' The r1 pair above has matching ranges, but the r2 pair differs. r2_ssa_lod_a keeps
        ' 16.000 to 96.000, while r2_ssa_lod_b on the next record narrows to 32.000 to 64.000.
        KonsolTD(i) = "r2_ssa_lod_a^16.000^96.000^^Контролирует уровень детализации^Контролирует уровень детализации(LOD) в игровом мире"
        i += 1
        KonsolTD(i) = "r2_ssa_lod_b^32.000^64.000^^Контролирует уровень детализации^Контролирует уровень детализации(LOD) в игровом мире"
        i += 1
        ' r2_ssao offers four st_opt tokens, including an off choice, while r2_ssao_mode further
        ' down uses its own list of plain words. Lists with similar meanings are not shared
        ' between records.
        KonsolTD(i) = "r2_ssao^^^st_opt_off/st_opt_low/st_opt_medium/st_opt_high^Контролирует эффект Screen Scape Ambient Occlusion^Контролирует эффект Screen Scape Ambient Occlusion"
        i += 1
        KonsolTD(i) = "r2_ssao_blur^^^1/0^Устанавливает константу USE_SSAO_BLUR в шейдере^Устанавливает константу USE_SSAO_BLUR в шейдере"
        i += 1
        KonsolTD(i) = "r2_ssao_half_data^^^1/0^Устанавливает константу SSAO_HALF_DATA в шейдере^Устанавливает константу SSAO_HALF_DATA в шейдере"
        i += 1
        KonsolTD(i) = "r2_ssao_hbao^^^1/0^Устанавливает константу USE_HBAO в шейдере^Устанавливает константу USE_HBAO в шейдере"
        i += 1
        KonsolTD(i) = "r2_ssao_hdao_data^^^1/0^Устанавливает константу USE_HDAO в шейдере^Устанавливает константу USE_HDAO в шейдере"
        i += 1
        KonsolTD(i) = "r2_ssao_mode^^^disabled/default/hdao/hbao^r2_ssao_mode^Описания нет"
        i += 1
        KonsolTD(i) = "r2_ssao_opt_data^^^1/0^Устанавливает константу SSAO_OPT_DATA в шейдере^Устанавливает константу SSAO_OPT_DATA в шейдере"
        i += 1
        KonsolTD(i) = "r2_steep_parallax^^^1/0^r2_steep_parallax^Описания нет"
        i += 1
        KonsolTD(i) = "r2_sun^^^1/0^Опция 'Тень от солнца'^Опция 'Тень от солнца'"
        i += 1
        KonsolTD(i) = "r2_sun_depth_far_bias^-0.500^0.500^^r2_sun_depth_far_bias^Описания нет"
        i += 1
        KonsolTD(i) = "r2_sun_depth_far_scale^0.500^1.500^^r2_sun_depth_far_scale^Описания нет"
        i += 1
        KonsolTD(i) = "r2_sun_depth_near_bias^-0.500^0.500^^r2_sun_depth_near_bias^Описания нет"
        i += 1
        KonsolTD(i) = "r2_sun_depth_near_scale^0.500^1.500^^r2_sun_depth_near_scale^Описания нет"
        i += 1
        KonsolTD(i) = "r2_sun_details^^^1/0^Опция 'Тени от Травы'^Опция 'Тени от Травы'"
        i += 1
        KonsolTD(i) = "r2_sun_focus^^^1/0^Фокус солнечных теней^Фокус солнечных теней"
        i += 1
        ' This range is not symmetric: it runs from -1.000 to 3.000, so the negative side is much
        ' shorter than the positive one.
        KonsolTD(i) = "r2_sun_lumscale^-1.000^3.000^^Яркость света от Солнца.^Яркость света от Солнца."
        i += 1
        KonsolTD(i) = "r2_sun_lumscale_amb^0.000^3.000^^Яркость равномерного освещения от Солнца.^Яркость ambient освещения (равномерное освещение) от Солнца."
        i += 1
        KonsolTD(i) = "r2_sun_lumscale_hemi^0.000^3.000^^r2_sun_lumscale_hemi^Описания нет"
        i += 1
        KonsolTD(i) = "r2_sun_near^1.000^50.000^^Дальность солнца от земли^Дальность солнца от земли"
        i += 1
        KonsolTD(i) = "r2_sun_near_border^0.500^1.000^^r2_sun_near_border^Описания нет"
        i += 1
        ' r2_sun_quality lists three tokens with no off choice, while r2_sun_shafts on the next
        ' record lists four, starting with st_opt_off. The number of choices is simply the number
        ' of slash-separated tokens.
        KonsolTD(i) = "r2_sun_quality^^^st_opt_low/st_opt_medium/st_opt_high^Управляет качеством солнца^Управляет качеством солнца"
        i += 1
        KonsolTD(i) = "r2_sun_shafts^^^st_opt_off/st_opt_low/st_opt_medium/st_opt_high^Управляет эффектом 'God rays'^Управляет эффектом 'God rays'"
        i += 1
        KonsolTD(i) = "r2_sun_tsm^^^1/0^Четкость солнечных теней^Четкость солнечных теней"
        i += 1
        KonsolTD(i) = "r2_sun_tsm_bias^-0.500^0.500^^r2_sun_tsm_bias^Описания нет"
        i += 1
        KonsolTD(i) = "r2_sun_tsm_proj^0.001^0.800^^r2_sun_tsm_proj^Описания нет"
        i += 1
        KonsolTD(i) = "r2_tf_mipbias^-0.500^0.500^^Контролирует mipmap LOD bias^Контролирует mipmap LOD bias (детализация (LOD) для мип-уровней), которая влияет на чистоту текстур. (четкость и чистота текстур на расстоянии)"
        i += 1
        KonsolTD(i) = "r2_tonemap^^^1/0^Включает эффект Tone Mapping для HDR освещения.^Включает эффект Tone Mapping(разметка уровня цвета) для HDR освещения."
        i += 1
        KonsolTD(i) = "r2_tonemap_adaptation^0.010^10.000^^r2_tonemap_adaptation^Описания нет"
        i += 1
        KonsolTD(i) = "r2_tonemap_amount^0.000^1.000^^r2_tonemap_amount^Описания нет"
        i += 1
        KonsolTD(i) = "r2_tonemap_lowlum^0.000^1.000^^Контролирует эффект tone mapping на темных локациях.^Контролирует эффект tone mapping на темных локациях."
        i += 1
        KonsolTD(i) = "r2_tonemap_middlegray^0.000^2.000^^Контролирует общий вид эффекта HDR.^Контролирует общий вид эффекта HDR."
        i += 1
        KonsolTD(i) = "r2_volumetric_lights^^^1/0^r2_volumetric_lights^Описания нет"
        i += 1
        ' A two-choice setting can also be written as a 0 to 1 range instead of a 1/0 list. Both
        ' shapes appear in this group, and they fill different fields even when the choices are
        ' the same.
        KonsolTD(i) = "r2_wait_sleep^0^1^^r2_wait_sleep^Описания нет"
        i += 1
        KonsolTD(i) = "r2_zfill^^^1/0^r2_zfill^Описания нет"
        i += 1
        KonsolTD(i) = "r2_zfill_depth^0.001^0.500^^r2_zfill_depth^Описания нет"
        i += 1
        KonsolTD(i) = "r2em^0.000^4.000^^r2em^Описания нет"
        i += 1
        KonsolTD(i) = "r3_dynamic_wet_surfaces^^^1/0^r3_dynamic_wet_surfaces^Описания нет"
        i += 1
        KonsolTD(i) = "r3_dynamic_wet_surfaces_far^30.000^100.000^^r3_dynamic_wet_surfaces_far^Описания нет"
        i += 1
        KonsolTD(i) = "r3_dynamic_wet_surfaces_near^10.000^70.000^^r3_dynamic_wet_surfaces_near^Описания нет"
        i += 1
        KonsolTD(i) = "r3_dynamic_wet_surfaces_sm_res^64^2048^^r3_dynamic_wet_surfaces_sm_res^Описания нет"
        i += 1
        KonsolTD(i) = "r3_gbuffer_opt^^^1/0^r3_gbuffer_opt^Описания нет"
        i += 1
        KonsolTD(i) = "r3_minmax_sm^^^off/on/auto/autodetect^r3_minmax_sm^Описания нет"
        i += 1
        ' A values list may mix token styles. Here st_opt_off sits beside 2x and 4x in the same
        ' list, and each token is kept exactly as written.
        KonsolTD(i) = "r3_msaa^^^st_opt_off/2x/4x^r3_msaa^Описания нет"
        i += 1
        KonsolTD(i) = "r3_msaa_alphatest^^^st_opt_off/st_opt_atest_msaa_dx10_0/st_opt_atest_msaa_dx10_1^r3_msaa_alphatest^Описания нет"
        i += 1
        KonsolTD(i) = "r3_use_dx10_1^^^1/0^То же, что и опция из меню 'Использовать DX10.1'^То же, что и опция из меню 'Использовать DX10.1'"
        i += 1
        KonsolTD(i) = "r3_volumetric_smoke^^^1/0^То же, что и опция из меню 'Объемный дым'^То же, что и опция из меню 'Объемный дым'"
        i += 1
        KonsolTD(i) = "r4_enable_tessellation^^^1/0^Включает тесселяцию^Включает тесселяцию"
        i += 1
        KonsolTD(i) = "r4_wireframe^^^1/0^Включает отображение полигональной сетки^Включает отображение полигональной сетки"
        i += 1
        KonsolTD(i) = "r__detail_density^0.200^0.600^^То же, что и опция из меню 'Плотность травы'^То же, что и опция из меню 'Плотность травы'"
        i += 1
        KonsolTD(i) = "r__dtex_range^5.000^175.000^^То же, что и опция из меню Детализация объектов(геометрии).^То же, что и опция из меню Детализация объектов(геометрии)."
        i += 1
        ' r__supersample and r__tf_aniso are whole-number ranges, 1 to 8 and 1 to 16. Both start
        ' at 1 rather than 0.
        KonsolTD(i) = "r__supersample^1^8^^То же, что и опция в меню – Сглаживание.^То же, что и опция в меню – Сглаживание."
        i += 1
        KonsolTD(i) = "r__tf_aniso^1^16^^Опция из меню анизотропная фильтрация(Фильтрация текстур).^Опция из меню анизотропная фильтрация(Фильтрация текстур)."
        i += 1
        KonsolTD(i) = "r__wallmark_ttl^1.000^300.000^^Контролирует длительность отображения валлмарков - следов от пуль и т.п.^Контролирует длительность отображения валлмарков - следов от пуль и т.п."
        i += 1
        ' This record takes no argument and carries only the placeholder description, like
        ' render_memory_stats on the next record.
        KonsolTD(i) = "r_restore_quad_ib_data^^^^r_restore_quad_ib_data^Описания нет"
        i += 1
        KonsolTD(i) = "render_memory_stats^^^^render_memory_stats^Описания нет"
        i += 1
        KonsolTD(i) = "renderer^^^renderer_r1/renderer_r2/renderer_r2a/renderer_r3^То же, что и опция в меню 'Тип рендера'^То же, что и опция в меню 'Тип рендера'"
        i += 1
        ' The three rs_c records for brightness, contrast and gamma share the range 0.500 to
        ' 1.500, so 1.000 sits at the middle of each.
        KonsolTD(i) = "rs_c_brightness^0.500^1.500^^То же, что и опция в меню 'Яркость'^То же, что и опция в меню 'Яркость'"
        i += 1
        KonsolTD(i) = "rs_c_contrast^0.500^1.500^^То же, что и опция в меню Контраст.^То же, что и опция в меню Контраст."
        i += 1
        KonsolTD(i) = "rs_c_gamma^0.500^1.500^^То же, что и опция в меню Гамма.^То же, что и опция в меню Гамма."
        i += 1
        KonsolTD(i) = "rs_fullscreen^^^1/0^То же, что и опция в меню Полноэкранный режим.^То же, что и опция в меню Полноэкранный режим."
        i += 1
        KonsolTD(i) = "rs_refresh_60hz^^^1/0^То же, что и опция в меню 'Частота 60Гц'^То же, что и опция в меню 'Частота 60Гц'"
        i += 1
        KonsolTD(i) = "rs_skeleton_update^2^128^^rs_skeleton_update^Описания нет"
        i += 1
        KonsolTD(i) = "rs_stats^^^1/0^Вывод статистики движка на экран, включая FPS^Вывод статистики движка на экран, включая FPS"
        i += 1
        KonsolTD(i) = "rs_v_sync^^^1/0^То же, что и опция в меню 'Вертикальная синхронизация'^То же, что и опция в меню 'Вертикальная синхронизация'"
        i += 1
        ' This is the last graphics record, at index 275. The sound header follows at 276.
        KonsolTD(i) = "rs_vis_distance^0.400^1.500^^То же, что и опция в меню 'Дальность видимости'^То же, что и опция в меню 'Дальность видимости'"
        i += 1
        ' Header record for the sound group. Records after it belong to sound until another header
        ' appears.
        KonsolTD(i) = "^^^^----------------------Параметры звука-----------------------^"
        ' This increment moves past the sound header at index 276, so snd_restart is 277. The
        ' sound group fills the last seven indices, 277 to 283.
        i += 1
        KonsolTD(i) = "snd_restart^^^^Перезапускает звуковой движок^Перезапускает звуковой движок"
        i += 1
        KonsolTD(i) = "snd_acceleration^^^on/off^Аппаратная акселерация звука^Включает аппаратное ускорение звука"
        i += 1
        ' The long text says the memory used is twice the setting. So the 4 to 32 range covers 8
        ' to 64 megabytes.
        KonsolTD(i) = "snd_cache_size^4^32^^Размер кэша для звука^Устанавливает объем оперативной памяти, используемый для кэширования звуков. Конечный объем памяти в мегабайтах равен двойному значению параметра."
        i += 1
        KonsolTD(i) = "snd_efx^^^on/off^Звуковые Эффекты^Активирует опцию Environmental Audio Extensions (EAX)"
        i += 1
        ' snd_targets uses the same 4 to 32 range as snd_cache_size above, but its long text gives
        ' no multiplier. Here the value counts simultaneous sound sources directly.
        KonsolTD(i) = "snd_targets^4^32^^Количество используемых каналов^Устанавливает число одновременных источников звука"
        i += 1
        KonsolTD(i) = "snd_volume_eff^0.000^1.000^^Громкость звука^Устанавливает уровент громкости звуковых эффектов"
        i += 1
        KonsolTD(i) = "snd_volume_music^0.000^1.000^^Громкость музыки^Устанавливает уровень громкости музыки"
        ' This final increment leaves i at 284. No more records follow, so the assignment below
        ' turns that into 283, the index of snd_volume_music.
        i += 1

        ' At this point i is one past the last record written, so KonsolId gets the index of the
        ' last record, not the count. For example, records at 0, 1 and 2 leave i at 3, so KonsolId
        ' becomes 2.
        KonsolId = i - 1

        ' KonsolId is set before this call, so KonsolLoad runs with the final index already in
        ' place.
        KonsolLoad()
    End Sub

End Class
