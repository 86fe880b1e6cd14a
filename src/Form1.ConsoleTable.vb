Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the built-in table of game console commands, one row per KonsolTD slot, then hands off
    ''' to KonsolLoad. Each row is one string of six fields joined by "^": command, lower bound,
    ''' upper bound, allowed options, short description, long description. A row uses either the two
    ''' bounds or the options field, never both, and leaves the other empty. KonsolTD must have room
    ''' for every index written here, or the write throws.
    ''' </summary>
    Sub Konsol()
        ' The table is filled only once. While KonsolId is 0 the table counts as empty; after a
        ' fill it holds the index of the last row, so later calls return at once instead of
        ' rebuilding the rows.
        If KonsolId <> 0 Then Exit Sub
        ' p is the index of the next free slot. Writing the row and advancing p on the same line,
        ' joined by a colon, lets a row be moved, added or removed as one whole line without
        ' renumbering the rest.
        Dim p = 0
        ' Section header row. The command, bounds and options fields are empty and the title sits
        ' in the short description field. Code reading the table can tell a header from a command
        ' by its empty first field. The trailing "^" keeps an empty sixth field, so a split on "^"
        ' still gives six parts.
        KonsolTD(p) = "^^^^----------------Основные и игровые опции------------------------^" : p = p + 1
        ' Option row: the two bounds are empty and the options field lists the accepted values,
        ' separated by "/".
        KonsolTD(p) = "ai_use_torch_dynamic_lights^^^1/0^Опция 'Фонарики NPC'^Опция 'Фонарики NPC'" : p = p + 1
        ' Row with no bounds and no options: the command takes no argument. Where no description
        ' is known, the short description repeats the command name and the long one holds the
        ' Russian text for "no description".
        KonsolTD(p) = "beclient^^^^beclient^Описания нет" : p = p + 1
        ' With only the options field filled, the list handler keeps the spinner and the text box
        ' off, enables ComboBox2 and passes "1/0" to ComboLoad. The clipboard gets the bare
        ' command until an item past index 0 is chosen. After that, one space and the item text
        ' follow, or the console value the handler maps that text to.
        KonsolTD(p) = "bemsg^^^1/0^Включает вывод сообщений BattlEye^Включает вывод сообщений BattlEye" : p = p + 1
        ' Fields two to four are all empty, so the list handler disables the spinner, ComboBox2
        ' and TextBox14, and only the command name "beserver" reaches the clipboard and TextBox15.
        KonsolTD(p) = "beserver^^^^beserver^Описания нет" : p = p + 1
        ' Range row: the options field is empty and the two bounds are text with a dot as the
        ' decimal point and three decimals. Reading them as numbers under a culture that uses a
        ' comma as the decimal separator would not give these values.
        KonsolTD(p) = "cam_inert^0.000^1.000^^Управляет инертностью камеры^Управляет инертностью камеры" : p = p + 1
        ' ListBox2 shows only field five, the short description. The longer sixth field is what
        ' the list handler puts into TextBox4 when this row is selected.
        KonsolTD(p) = "cam_slide_inert^0.000^1.000^^Управляет инертностью камеры (второй параметр)^Второй параметр, контролирующий инертность камеры. Чем больше значение, тем больше будут сглаживаться резкие движения мыши" : p = p + 1
        ' "String" in the options field marks a free-text argument, not a fixed list of values.
        KonsolTD(p) = "cdkey^^^String^Устанавливает CD-Key^Устанавливает CD-Key" : p = p + 1
        ' The long description carries the usage rule: the file must already sit next to User.ltx
        ' when the game starts, otherwise it cannot be loaded.
        KonsolTD(p) = "cfg_load^^^String^Загрузка конфиг. файла^Загружает конфигурационный файл заданного названия из той же папки, что и User.ltx (app_data). Файл должен находиться там в момент запуска игры, иначе загрузить его не удастся. В случае, если при запуске игры рядом с user.ltx не было этого файла, используйте команду cfg_save, затем запишите в сохраненный файл нужный конфиг и загрузите его" : p = p + 1
        ' A "String" row enables only TextBox14. The handler copies the command, one space and the
        ' box text, so typing "mycfg" gives "cfg_save mycfg". An empty box still leaves the
        ' trailing space after the command.
        KonsolTD(p) = "cfg_save^^^String^Сохранение конфиг. файла^Сохраняет текущие параметры конфигурации в новый .ltx файл с указанным вами именем в папку, где находится User.ltx" : p = p + 1
        KonsolTD(p) = "check_for_updates^^^^Проверяет наличие новых патчей в сети^Проверяет наличие новых патчей в сети" : p = p + 1
        KonsolTD(p) = "cl_cod_pickup_mode^^^1/0^Активирует особый режим подбора предметов^Активирует особый режим подбора предметов" : p = p + 1
        ' The long description here adds quotes around the menu option name. Quotes inside a field
        ' are ordinary characters, because the parsing looks only for "^".
        KonsolTD(p) = "cl_dynamiccrosshair^^^1/0^Динамический прицел^Опция 'Динамический прицел'" : p = p + 1
        ' cl_voteno and cl_voteyes take no argument, while cl_votestart between them is a
        ' free-text row. Selecting neighbouring rows therefore switches the handler between
        ' copying the bare command and copying the command with the TextBox14 text.
        KonsolTD(p) = "cl_voteno^^^^Голосовать 'Против'^Голосовать 'Против'" : p = p + 1
        KonsolTD(p) = "cl_votestart^^^String^Начинает голосование^Начинает голосование" : p = p + 1
        KonsolTD(p) = "cl_voteyes^^^^Голосовать 'За'^Голосовать 'За'" : p = p + 1
        KonsolTD(p) = "clear_log^^^^Очищает лог консоли^Очищает лог консоли" : p = p + 1
        ' The lower bound is not zero. Selecting this row first puts the spinner at 0.01, the Val
        ' of the bound text, rather than at 0.
        KonsolTD(p) = "con_sensitive^0.010^1.000^^Чувствительность консоли к нажатиям клавиш^Чувствительность консоли к нажатиям клавиш (время срабатывания клавиш)" : p = p + 1
        KonsolTD(p) = "default_controls^^^^Возвращает всем клавишам действия по умолчанию^Возвращает всем клавишам действия по умолчанию" : p = p + 1
        KonsolTD(p) = "disconnect^^^^Завершает текущую игру^Завершает текущую игру и открывает главное меню (закрывает соединение)" : p = p + 1
        KonsolTD(p) = "draw_downloads^^^1/0^Включает отображение статистики.^Включает отображение статистики загружаемых конфиг-дампов и скриншотов, когда консоль закрыта." : p = p + 1
        ' Visual Basic string literals have no escape sequences, so the backslashes in the log
        ' path are stored exactly as written.
        KonsolTD(p) = "flush^^^^Сохраняет лог в файл \logs\xray_.log^Сохраняет лог в файл \logs\xray_.log" : p = p + 1
        ' The options field stores the exact tokens the game accepts. Some commands take on/off,
        ' some 1/0 and some 0/1, so these lists must not be made uniform.
        KonsolTD(p) = "g_always_run^^^on/off^Включить постоянный бег^Активирует передвижение бегом по умолчанию (не путать со спринтом)" : p = p + 1
        ' The handler's own word mapping produces on and off only from the items "Да" and "Нет".
        ' Any other item text chosen for this row is copied unchanged after the command.
        KonsolTD(p) = "g_autopickup^^^on/off^Автоподбор предметов^Включает режим автоподбора предметов" : p = p + 1
        KonsolTD(p) = "g_backrun^^^on/off^Возможность передвижения спиной бегом^Включает возможность бега задом наперед" : p = p + 1
        ' Integer ranges are written without a fractional part, unlike float ranges such as
        ' cam_inert.
        KonsolTD(p) = "g_corpsenum^0^100^^Максимальное количество трупов^Устанавливает максимальное количество трупов, принадлежащих одному игроку" : p = p + 1
        KonsolTD(p) = "g_dynamic_music^^^on/off^Опция 'Динамическая музыка'^Опция 'Динамическая музыка'" : p = p + 1
        ' The four options are in the same order as the difficulty names listed in the long
        ' description.
        KonsolTD(p) = "g_game_difficulty^^^gd_novice/gd_stalker/gd_veteran/gd_master^Уровень сложности в игровом меню^Опция 'Уровень сложности': новичок, сталкер, ветеран, мастер соответственно" : p = p + 1
        KonsolTD(p) = "g_important_save^^^on/off^Включает автосохранение^Включает автосохранение" : p = p + 1
        KonsolTD(p) = "help^^^^Выводит список всех консольных команд^Выводит список всех консольных команд" : p = p + 1
        ' help and hide carry the same short description, so ListBox2 shows two identical labels.
        ' Selection goes by list index, not by text, so each entry still loads its own row, and
        ' their long descriptions differ.
        KonsolTD(p) = "hide^^^^Выводит список всех консольных команд^Скрывает консоль" : p = p + 1
        ' The four hud rows that follow all use on/off, so each of them enables ComboBox2 and
        ' hands ComboLoad the same option text.
        KonsolTD(p) = "hud_crosshair^^^on/off^Опция 'Показывать прицел'^Опция 'Показывать прицел'" : p = p + 1
        KonsolTD(p) = "hud_crosshair_dist^^^on/off^Опция 'Дистанция до цели'^Опция 'Дистанция до цели'" : p = p + 1
        KonsolTD(p) = "hud_info^^^on/off^Опция 'Распознавание NPC'^Опция 'Распознавание NPC'" : p = p + 1
        KonsolTD(p) = "hud_weapon^^^on/off^Опция 'Показывать оружие'^Опция 'Показывать оружие'" : p = p + 1
        ' There are no bounds and no options, so this command is copied with no value. The long
        ' description says it lets commands run without pressing Enter.
        KonsolTD(p) = "input_exclusive_mode^^^^Включает автоматический ввод команд.^Включает автоматический ввод команд. Проще говоря, вам не потребуется нажимать Enter для ввода команды." : p = p + 1
        KonsolTD(p) = "list_actions^^^^Выводит список всех действий, на которые можно назначить клавиши^Выводит список всех действий, на которые можно назначить клавиши" : p = p + 1
        ' The default lookup in user.ltx and all_server_settings.ltx looks for this name as a
        ' separate word anywhere in a line, with a space on each side. A short common word such as
        ' "load" can therefore match inside another line's value. The last matching line then sets
        ' ConsolTDfile for this row.
        KonsolTD(p) = "load^^^String^Загружает сохраненную игру с указанным именем^Загружает сохраненную игру с указанным именем" : p = p + 1
        KonsolTD(p) = "load_last_save^^^^Загружает последнюю сохраненную игру^Загружает последнюю сохраненную игру" : p = p + 1
        KonsolTD(p) = "main_menu^^^on/off^Отключает графический интерфейс^Отключает графический интерфейс" : p = p + 1
        KonsolTD(p) = "mouse_invert^^^on/off^Инвертировать Мышь^Инвертирование мыши" : p = p + 1
        KonsolTD(p) = "mouse_sens^0.001^0.600^^Чувствительность Мыши^Чувствительность мыши" : p = p + 1
        ' The same whole-word search for defaults can find " save " inside lines that belong to
        ' other settings.
        KonsolTD(p) = "save^^^String^Сохраняет текущую игру^Сохраняет текущую игру под указанным именем" : p = p + 1
        KonsolTD(p) = "screenshot^^^^Сохраняет скриншот в папку screenshots^Сохраняет скриншот в папку screenshots" : p = p + 1
        KonsolTD(p) = "stat_memory^^^^Выводит статистику использования памяти^Выводит статистику использования памяти" : p = p + 1
        ' A long short description still becomes the list label as it stands, because KonsolLoad
        ' adds field five without shortening it.
        KonsolTD(p) = "wpn_aim_toggle^^^1/0^Активирует опцию, при которой режим прицеливания сохраняется при отжатой ПКМ^Активирует опцию, при которой режим прицеливания сохраняется при отжатой ПКМ" : p = p + 1
        ' Header rows have an empty first field. When one is selected, the list handler moves the
        ' selection to the next index and parses again, and here that lands on vid_restart. A
        ' header must therefore be followed by a command row.
        KonsolTD(p) = "^^^^---------------Графические опции-----------------------^" : p = p + 1
        ' The sixth field is empty because the row ends in "^", so TextBox4 is cleared when this
        ' command is selected.
        KonsolTD(p) = "vid_restart^^^^Перезапускает графический движок^" : p = p + 1
        ' The resolution list is the set of choices offered for vid_mode. Each entry is width "x"
        ' height, and an entry must not contain "/" or "^".
        KonsolTD(p) = "vid_mode^^^800x600/1024x768/1152x854/1280x720/1280x768/1280x800/1280x960/1280x1024/1920x1080/1920x1200^Разрешение^" : p = p + 1
        KonsolTD(p) = "r1_detail_textures^^^1/0^Опция 'Детальные текстуры^Опция 'Детальные текстуры'" : p = p + 1
        ' As in the flush row, the backslash between the two verbs is a literal character in the
        ' label.
        KonsolTD(p) = "r1_dlights^^^1/0^Включить\выключить динамические источники света^Включить\выключить динамические источники света, влияет только на фонарики" : p = p + 1
        ' Val turns "10.000" and "150.000" into 10 and 150, so the spinner range is 10 to 150 and
        ' the spinner starts at 10.
        KonsolTD(p) = "r1_dlights_clip^10.000^150.000^^Устанавливает радиус отображения источников света^Устанавливает радиус отображения(дальность видимости) динамических источников света" : p = p + 1
        KonsolTD(p) = "r1_fog_luminance^0.200^5.000^^Устанавливает яркость тумана^Устанавливает яркость тумана" : p = p + 1
        KonsolTD(p) = "r1_glows_per_frame^2^32^^Контролирует максимальное число источников света^Контролирует максимальное число источников света" : p = p + 1
        KonsolTD(p) = "r1_lmodel_lerp^0.000^0.333^^Управляет Линейной Интерполяцией освещения^Управляет Линейной Интерполяцией освещения" : p = p + 1
        ' A negative lower bound keeps its minus sign inside the bound text.
        KonsolTD(p) = "r1_pps_u^-1.000^1.000^^Контролирует значение Per Pixel Shader^Контролирует значение Per Pixel Shader" : p = p + 1
        ' This row repeats r1_pps_u's range of -1 to 1. If the spinner stays at its starting
        ' minimum, the copied text is "r1_pps_v -1": Str gives "-1" with no leading space, so the
        ' handler adds the separating space itself.
        KonsolTD(p) = "r1_pps_v^-1.000^1.000^^Контролирует значение Per Pixel Shader^Контролирует значение Per Pixel Shader" : p = p + 1
        ' Suppose the row shown before had a maximum below 16. Setting Minimum to 16 first makes
        ' the NumericUpDown raise its Maximum to 16 as well, and the handler's next assignment
        ' then sets it to 96.
        KonsolTD(p) = "r1_ssa_lod_a^16.000^96.000^^Контролирует уровень детализации(LOD) в игровом мире^Контролирует уровень детализации(LOD) в игровом мире" : p = p + 1
        ' r1_ssa_lod_a and r1_ssa_lod_b share both label and range, so the two list entries look
        ' the same and differ only in their position.
        KonsolTD(p) = "r1_ssa_lod_b^16.000^96.000^^Контролирует уровень детализации(LOD) в игровом мире^Контролирует уровень детализации(LOD) в игровом мире" : p = p + 1
        ' The range is symmetric around zero. The spinner starts at -0.5, the lower bound, when
        ' this row is selected.
        KonsolTD(p) = "r1_tf_mipbias^-0.500^0.500^^Контролирует mipmap LOD bias (детализация (LOD) для мип-уровней)^Контролирует mipmap LOD bias (детализация (LOD) для мип-уровней), которая влияет на чистоту текстур. (четкость и чистота текстур на расстоянии)" : p = p + 1
        ' r2_aa is a 1/0 switch, and r2_aa_kernel on the next row is a 0.3 to 0.7 range. Each row
        ' drives only its own command.
        KonsolTD(p) = "r2_aa^^^1/0^Включает поддельного сглаживания^Включает поддельного сглаживания" : p = p + 1
        KonsolTD(p) = "r2_aa_kernel^0.300^0.700^^Контролирует общую размытость поддельного сглаживания^Контролирует общую размытость поддельного сглаживания" : p = p + 1
        KonsolTD(p) = "r2_allow_r1_lights^^^1/0^Позволяет DX8 освещению работать под моделью освещения DX9^Позволяет DX8 освещению работать под моделью освещения DX9 (Вкл/выкл дублирующих динамических источников света)" : p = p + 1
        KonsolTD(p) = "r2_detail_bump^^^1/0^Включает детальный bump mapping^Включает детальный bump mapping" : p = p + 1
        KonsolTD(p) = "r2_dof_enable^^^1/0^Включает эффект Depth Of Field^Включает эффект Depth Of Field" : p = p + 1
        ' dof_far starts at 0, while the dof rows below reach down to -10000. The spinner range is
        ' rebuilt from each row's own bounds on every selection.
        KonsolTD(p) = "r2_dof_far^0.000^10000.000^^Устанавливает расстояние до дальней плосктости для эффекта Depth Of Field^Устанавливает расстояние до дальней плосктости для эффекта Depth Of Field" : p = p + 1
        KonsolTD(p) = "r2_dof_focus^-10000.000^10000.000^^Устанавливает фокус для эффекта Depth Of Field^Устанавливает фокус для эффекта Depth Of Field" : p = p + 1
        KonsolTD(p) = "r2_dof_kernel^0.000^10.000^^Устанавливает ядро фильтра для эффекта Depth Of Field^Устанавливает ядро фильтра для эффекта Depth Of Field" : p = p + 1
        KonsolTD(p) = "r2_dof_near^-10000.000^10000.000^^Устанавливает расстояние до ближней плоскости для эффекта Depth Of Field^Устанавливает расстояние до ближней плоскости для эффекта Depth Of Field" : p = p + 1
        KonsolTD(p) = "r2_dof_sky^-10000.000^10000.000^^Устанавливает константу dof_params в шейдер^Устанавливает константу dof_params в шейдер" : p = p + 1
        KonsolTD(p) = "r2_exp_donttest_shad^^^1/0^Включает тестирование на видимость объектов в тени^Включает тестирование на видимость объектов в тени" : p = p + 1
        ' The options are 1/0 only. The long description's warning about performance reaches the
        ' user only through TextBox4.
        KonsolTD(p) = "r2_gi^^^1/0^Активирует глобальное освещение^Активирует глобальное освещение (Global Illumination). Крайне влияет на производительность" : p = p + 1
        KonsolTD(p) = "r2_gi_clip^0.000^0.100^^Контролирует дальность просчета Глобального освещения^Контролирует дальность просчета (clip distance) Глобального освещения" : p = p + 1
        ' gi_depth and gi_photons on the next row use integer bounds, 1 to 5 and 8 to 256. Val
        ' returns whole numbers, so the spinner starts at 1 and at 8 respectively.
        KonsolTD(p) = "r2_gi_depth^1^5^^Контролирует глубину теней Глобального Освещения.^Контролирует глубину теней Глобального Освещения." : p = p + 1
        KonsolTD(p) = "r2_gi_photons^8^256^^Контролирует интенсивность Глобального Освещения^Контролирует интенсивность Глобального Освещения" : p = p + 1
        KonsolTD(p) = "r2_gi_refl^0.001^0.990^^Контролирует коэффициент отражения^Контролирует reflectivity(коэффициент отражения) Глобального Освещения" : p = p + 1
        KonsolTD(p) = "r2_gloss_factor^0.000^10.000^^Устанавливает уровень Отражений/глянца на объектах^Устанавливает уровень Отражений/глянца на объектах" : p = p + 1
        KonsolTD(p) = "r2_ls_bloom_fast^^^1/0^Включает расширенный эффект Bloom^Включает расширенный эффект Bloom" : p = p + 1
        KonsolTD(p) = "r2_ls_bloom_kernel_b^0.010^1.000^^Определяет уровень затененности(дымки) от эффектов HDR и Bloom^Определяет уровень затененности(дымки) от эффектов HDR и Bloom" : p = p + 1
        ' The lower bound is written "01.000". Val ignores the leading zero and reads 1, so the
        ' range is 1 to 7.
        KonsolTD(p) = "r2_ls_bloom_kernel_g^01.000^7.000^^Четкость бликов^Четкость бликов" : p = p + 1
        KonsolTD(p) = "r2_ls_bloom_kernel_scale^0.500^2.000^^Общая сила HDR^Общая сила HDR" : p = p + 1
        KonsolTD(p) = "r2_ls_bloom_speed^0.000^100.000^^Контролирует скорость bloom-эффекта^Контролирует скорость bloom-эффекта" : p = p + 1
        KonsolTD(p) = "r2_ls_bloom_threshold^0.000^1.000^^Контролирует общий уровень используемых световых эффектов (Bloom)^Контролирует общий уровень используемых световых эффектов (Bloom)" : p = p + 1
        KonsolTD(p) = "r2_ls_depth_bias^-0.500^0.500^^Контролирует дальность освещения от источников^Контролирует дальность освещения от источников" : p = p + 1
        KonsolTD(p) = "r2_ls_depth_scale^0.500^1.500^^Контролирует влияние освещения на тени^Контролирует влияние освещения на тени" : p = p + 1
        ' Shadow quality runs from 0.5 to 1, so the spinner starts at 0.5 when this row is
        ' selected.
        KonsolTD(p) = "r2_ls_squality^0.500^1.000^^Опция 'Качество теней'^Опция 'Качество теней'" : p = p + 1
        ' Although the row has a 0 to 1 range, the long description ties the effect to launching
        ' the game with the -mblur key.
        KonsolTD(p) = "r2_mblur^0.000^1.000^^Включает эффект Motion Blur.^Включает эффект Motion Blur. Работает только если при запуске с ключем –mblur." : p = p + 1
        KonsolTD(p) = "r2_parallax_h^0.000^0.500^^Контролирует Parallax Mapping, который влияет на глубину поверхности текстур^Контролирует Parallax Mapping, который влияет на глубину поверхности текстур" : p = p + 1
        KonsolTD(p) = "r2_slight_fade^0.200^1.000^^Дальность освещения^Дальность освещения(есть в меню)" : p = p + 1
        KonsolTD(p) = "r2_soft_particles^^^1/0^То же, что и опция меню 'Мягкие частицы'^То же, что и опция меню 'Мягкие частицы'" : p = p + 1
        KonsolTD(p) = "r2_soft_water^^^1/0^То же, что и опция меню 'Мягкая вода'^То же, что и опция меню 'Мягкая вода'" : p = p + 1
        ' r2_ssa_lod_a keeps 16 to 96 like the r1 pair, but r2_ssa_lod_b on the next row narrows
        ' to 32 to 64. The two r2 entries share a label yet give different spinner ranges.
        KonsolTD(p) = "r2_ssa_lod_a^16.000^96.000^^Контролирует уровень детализации^Контролирует уровень детализации(LOD) в игровом мире" : p = p + 1
        KonsolTD(p) = "r2_ssa_lod_b^32.000^64.000^^Контролирует уровень детализации^Контролирует уровень детализации(LOD) в игровом мире" : p = p + 1
        ' st_opt_ tokens also appear in r2_sun_quality and r2_sun_shafts below, but each of those
        ' rows lists its own subset of them.
        KonsolTD(p) = "r2_ssao^^^st_opt_off/st_opt_low/st_opt_medium/st_opt_high^Контролирует эффект Screen Scape Ambient Occlusion^Контролирует эффект Screen Scape Ambient Occlusion" : p = p + 1
        KonsolTD(p) = "r2_ssao_blur^^^1/0^Устанавливает константу USE_SSAO_BLUR в шейдере^Устанавливает константу USE_SSAO_BLUR в шейдере" : p = p + 1
        KonsolTD(p) = "r2_ssao_half_data^^^1/0^Устанавливает константу SSAO_HALF_DATA в шейдере^Устанавливает константу SSAO_HALF_DATA в шейдере" : p = p + 1
        KonsolTD(p) = "r2_ssao_hbao^^^1/0^Устанавливает константу USE_HBAO в шейдере^Устанавливает константу USE_HBAO в шейдере" : p = p + 1
        KonsolTD(p) = "r2_ssao_hdao_data^^^1/0^Устанавливает константу USE_HDAO в шейдере^Устанавливает константу USE_HDAO в шейдере" : p = p + 1
        KonsolTD(p) = "r2_ssao_mode^^^disabled/default/hdao/hbao^r2_ssao_mode^Описания нет" : p = p + 1
        KonsolTD(p) = "r2_ssao_opt_data^^^1/0^Устанавливает константу SSAO_OPT_DATA в шейдере^Устанавливает константу SSAO_OPT_DATA в шейдере" : p = p + 1
        KonsolTD(p) = "r2_steep_parallax^^^1/0^r2_steep_parallax^Описания нет" : p = p + 1
        KonsolTD(p) = "r2_sun^^^1/0^Опция 'Тень от солнца'^Опция 'Тень от солнца'" : p = p + 1
        ' The four sun depth rows pair bias and scale. Both bias rows run from -0.5 to 0.5, and
        ' both scale rows run from 0.5 to 1.5.
        KonsolTD(p) = "r2_sun_depth_far_bias^-0.500^0.500^^r2_sun_depth_far_bias^Описания нет" : p = p + 1
        KonsolTD(p) = "r2_sun_depth_far_scale^0.500^1.500^^r2_sun_depth_far_scale^Описания нет" : p = p + 1
        KonsolTD(p) = "r2_sun_depth_near_bias^-0.500^0.500^^r2_sun_depth_near_bias^Описания нет" : p = p + 1
        KonsolTD(p) = "r2_sun_depth_near_scale^0.500^1.500^^r2_sun_depth_near_scale^Описания нет" : p = p + 1
        KonsolTD(p) = "r2_sun_details^^^1/0^Опция 'Тени от Травы'^Опция 'Тени от Травы'" : p = p + 1
        KonsolTD(p) = "r2_sun_focus^^^1/0^Фокус солнечных теней^Фокус солнечных теней" : p = p + 1
        ' This is the one sun brightness row with a negative lower bound. The amb and hemi rows
        ' below start at 0.
        KonsolTD(p) = "r2_sun_lumscale^-1.000^3.000^^Яркость света от Солнца.^Яркость света от Солнца." : p = p + 1
        KonsolTD(p) = "r2_sun_lumscale_amb^0.000^3.000^^Яркость равномерного освещения от Солнца.^Яркость ambient освещения (равномерное освещение) от Солнца." : p = p + 1
        KonsolTD(p) = "r2_sun_lumscale_hemi^0.000^3.000^^r2_sun_lumscale_hemi^Описания нет" : p = p + 1
        KonsolTD(p) = "r2_sun_near^1.000^50.000^^Дальность солнца от земли^Дальность солнца от земли" : p = p + 1
        KonsolTD(p) = "r2_sun_near_border^0.500^1.000^^r2_sun_near_border^Описания нет" : p = p + 1
        ' r2_sun_quality lists three options without st_opt_off, while r2_sun_shafts on the next
        ' row adds st_opt_off as a fourth. ComboLoad receives each row's own list.
        KonsolTD(p) = "r2_sun_quality^^^st_opt_low/st_opt_medium/st_opt_high^Управляет качеством солнца^Управляет качеством солнца" : p = p + 1
        KonsolTD(p) = "r2_sun_shafts^^^st_opt_off/st_opt_low/st_opt_medium/st_opt_high^Управляет эффектом 'God rays'^Управляет эффектом 'God rays'" : p = p + 1
        KonsolTD(p) = "r2_sun_tsm^^^1/0^Четкость солнечных теней^Четкость солнечных теней" : p = p + 1
        KonsolTD(p) = "r2_sun_tsm_bias^-0.500^0.500^^r2_sun_tsm_bias^Описания нет" : p = p + 1
        KonsolTD(p) = "r2_sun_tsm_proj^0.001^0.800^^r2_sun_tsm_proj^Описания нет" : p = p + 1
        KonsolTD(p) = "r2_tf_mipbias^-0.500^0.500^^Контролирует mipmap LOD bias^Контролирует mipmap LOD bias (детализация (LOD) для мип-уровней), которая влияет на чистоту текстур. (четкость и чистота текстур на расстоянии)" : p = p + 1
        KonsolTD(p) = "r2_tonemap^^^1/0^Включает эффект Tone Mapping для HDR освещения.^Включает эффект Tone Mapping(разметка уровня цвета) для HDR освещения." : p = p + 1
        KonsolTD(p) = "r2_tonemap_adaptation^0.010^10.000^^r2_tonemap_adaptation^Описания нет" : p = p + 1
        KonsolTD(p) = "r2_tonemap_amount^0.000^1.000^^r2_tonemap_amount^Описания нет" : p = p + 1
        KonsolTD(p) = "r2_tonemap_lowlum^0.000^1.000^^Контролирует эффект tone mapping на темных локациях.^Контролирует эффект tone mapping на темных локациях." : p = p + 1
        KonsolTD(p) = "r2_tonemap_middlegray^0.000^2.000^^Контролирует общий вид эффекта HDR.^Контролирует общий вид эффекта HDR." : p = p + 1
        KonsolTD(p) = "r2_volumetric_lights^^^1/0^r2_volumetric_lights^Описания нет" : p = p + 1
        ' 0 and 1 are written as bounds rather than as options. This row therefore gets the
        ' spinner, not ComboBox2, and the copied value is the spinner's number.
        KonsolTD(p) = "r2_wait_sleep^0^1^^r2_wait_sleep^Описания нет" : p = p + 1
        KonsolTD(p) = "r2_zfill^^^1/0^r2_zfill^Описания нет" : p = p + 1
        KonsolTD(p) = "r2_zfill_depth^0.001^0.500^^r2_zfill_depth^Описания нет" : p = p + 1
        KonsolTD(p) = "r2em^0.000^4.000^^r2em^Описания нет" : p = p + 1
        KonsolTD(p) = "r3_dynamic_wet_surfaces^^^1/0^r3_dynamic_wet_surfaces^Описания нет" : p = p + 1
        ' The far and near wet-surface ranges overlap: 30 to 100 here and 10 to 70 on the next
        ' row. Each spinner range comes only from its own row.
        KonsolTD(p) = "r3_dynamic_wet_surfaces_far^30.000^100.000^^r3_dynamic_wet_surfaces_far^Описания нет" : p = p + 1
        KonsolTD(p) = "r3_dynamic_wet_surfaces_near^10.000^70.000^^r3_dynamic_wet_surfaces_near^Описания нет" : p = p + 1
        ' The range runs from 64 to 2048, written without decimals.
        KonsolTD(p) = "r3_dynamic_wet_surfaces_sm_res^64^2048^^r3_dynamic_wet_surfaces_sm_res^Описания нет" : p = p + 1
        KonsolTD(p) = "r3_gbuffer_opt^^^1/0^r3_gbuffer_opt^Описания нет" : p = p + 1
        ' off, on, auto and autodetect are four literal tokens. Here on and off sit in one list
        ' together with other words.
        KonsolTD(p) = "r3_minmax_sm^^^off/on/auto/autodetect^r3_minmax_sm^Описания нет" : p = p + 1
        ' 2x and 4x are plain tokens. This list mixes one st_opt_ token with two that carry no
        ' prefix.
        KonsolTD(p) = "r3_msaa^^^st_opt_off/2x/4x^r3_msaa^Описания нет" : p = p + 1
        KonsolTD(p) = "r3_msaa_alphatest^^^st_opt_off/st_opt_atest_msaa_dx10_0/st_opt_atest_msaa_dx10_1^r3_msaa_alphatest^Описания нет" : p = p + 1
        KonsolTD(p) = "r3_use_dx10_1^^^1/0^То же, что и опция из меню 'Использовать DX10.1'^То же, что и опция из меню 'Использовать DX10.1'" : p = p + 1
        KonsolTD(p) = "r3_volumetric_smoke^^^1/0^То же, что и опция из меню 'Объемный дым'^То же, что и опция из меню 'Объемный дым'" : p = p + 1
        KonsolTD(p) = "r4_enable_tessellation^^^1/0^Включает тесселяцию^Включает тесселяцию" : p = p + 1
        KonsolTD(p) = "r4_wireframe^^^1/0^Включает отображение полигональной сетки^Включает отображение полигональной сетки" : p = p + 1
        ' The double underscore after r is part of the command name. It is copied and searched for
        ' in the settings files exactly as written.
        KonsolTD(p) = "r__detail_density^0.200^0.600^^То же, что и опция из меню 'Плотность травы'^То же, что и опция из меню 'Плотность травы'" : p = p + 1
        KonsolTD(p) = "r__dtex_range^5.000^175.000^^То же, что и опция из меню Детализация объектов(геометрии).^То же, что и опция из меню Детализация объектов(геометрии)." : p = p + 1
        ' r__supersample and r__tf_aniso on the next row use whole-number ranges, 1 to 8 and 1 to
        ' 16, so the spinner starts at 1 for both.
        KonsolTD(p) = "r__supersample^1^8^^То же, что и опция в меню – Сглаживание.^То же, что и опция в меню – Сглаживание." : p = p + 1
        KonsolTD(p) = "r__tf_aniso^1^16^^Опция из меню анизотропная фильтрация(Фильтрация текстур).^Опция из меню анизотропная фильтрация(Фильтрация текстур)." : p = p + 1
        KonsolTD(p) = "r__wallmark_ttl^1.000^300.000^^Контролирует длительность отображения валлмарков - следов от пуль и т.п.^Контролирует длительность отображения валлмарков - следов от пуль и т.п." : p = p + 1
        ' r_restore_quad_ib_data and render_memory_stats take no argument, so only the name is
        ' copied.
        KonsolTD(p) = "r_restore_quad_ib_data^^^^r_restore_quad_ib_data^Описания нет" : p = p + 1
        KonsolTD(p) = "render_memory_stats^^^^render_memory_stats^Описания нет" : p = p + 1
        ' The four renderer tokens go to ComboLoad as written. A chosen item past index 0 is
        ' appended after one space.
        KonsolTD(p) = "renderer^^^renderer_r1/renderer_r2/renderer_r2a/renderer_r3^То же, что и опция в меню 'Тип рендера'^То же, что и опция в меню 'Тип рендера'" : p = p + 1
        ' Brightness, contrast and gamma on the next two rows share the same 0.5 to 1.5 range.
        KonsolTD(p) = "rs_c_brightness^0.500^1.500^^То же, что и опция в меню 'Яркость'^То же, что и опция в меню 'Яркость'" : p = p + 1
        KonsolTD(p) = "rs_c_contrast^0.500^1.500^^То же, что и опция в меню Контраст.^То же, что и опция в меню Контраст." : p = p + 1
        KonsolTD(p) = "rs_c_gamma^0.500^1.500^^То же, что и опция в меню Гамма.^То же, что и опция в меню Гамма." : p = p + 1
        KonsolTD(p) = "rs_fullscreen^^^1/0^То же, что и опция в меню Полноэкранный режим.^То же, что и опция в меню Полноэкранный режим." : p = p + 1
        KonsolTD(p) = "rs_refresh_60hz^^^1/0^То же, что и опция в меню 'Частота 60Гц'^То же, что и опция в меню 'Частота 60Гц'" : p = p + 1
        KonsolTD(p) = "rs_skeleton_update^2^128^^rs_skeleton_update^Описания нет" : p = p + 1
        KonsolTD(p) = "rs_stats^^^1/0^Вывод статистики движка на экран, включая FPS^Вывод статистики движка на экран, включая FPS" : p = p + 1
        KonsolTD(p) = "rs_v_sync^^^1/0^То же, что и опция в меню 'Вертикальная синхронизация'^То же, что и опция в меню 'Вертикальная синхронизация'" : p = p + 1
        KonsolTD(p) = "rs_vis_distance^0.400^1.500^^То же, что и опция в меню 'Дальность видимости'^То же, что и опция в меню 'Дальность видимости'" : p = p + 1
        ' This is the sound section header. Selecting it steps on to snd_restart, the next row.
        KonsolTD(p) = "^^^^----------------------Параметры звука-----------------------^" : p = p + 1
        KonsolTD(p) = "snd_restart^^^^Перезапускает звуковой движок^Перезапускает звуковой движок" : p = p + 1
        KonsolTD(p) = "snd_acceleration^^^on/off^Аппаратная акселерация звука^Включает аппаратное ускорение звука" : p = p + 1
        ' Worked number from the long description: the cache in megabytes is twice the value, so
        ' the bounds 4 and 32 mean 8 MB and 64 MB.
        KonsolTD(p) = "snd_cache_size^4^32^^Размер кэша для звука^Устанавливает объем оперативной памяти, используемый для кэширования звуков. Конечный объем памяти в мегабайтах равен двойному значению параметра." : p = p + 1
        KonsolTD(p) = "snd_efx^^^on/off^Звуковые Эффекты^Активирует опцию Environmental Audio Extensions (EAX)" : p = p + 1
        ' snd_targets shares snd_cache_size's bounds of 4 to 32, but here the number is a count of
        ' sound sources, per the long description.
        KonsolTD(p) = "snd_targets^4^32^^Количество используемых каналов^Устанавливает число одновременных источников звука" : p = p + 1
        KonsolTD(p) = "snd_volume_eff^0.000^1.000^^Громкость звука^Устанавливает уровент громкости звуковых эффектов" : p = p + 1
        KonsolTD(p) = "snd_volume_music^0.000^1.000^^Громкость музыки^Устанавливает уровень громкости музыки" : p = p + 1
        ' This is the network section header. The handler steps past it to chat, the next row.
        KonsolTD(p) = "^^^^--------------------Сетевая игра------------------^" : p = p + 1
        ' chat is a free-text row. Typing "hi" in TextBox14 gives "chat hi" on the clipboard, and
        ' the same text is then shown in TextBox15.
        KonsolTD(p) = "chat^^^String^Отправляет сообщение в игровой чат^Отправляет сообщение в игровой чат" : p = p + 1
        ' g_kill, both restarts, g_swapteams and get_server_address take no argument, so each
        ' copies just its name.
        KonsolTD(p) = "g_kill^^^^Мгновенная смерть игрока^Убивает персонажа" : p = p + 1
        KonsolTD(p) = "g_restart^^^^Рестарт^Рестарт" : p = p + 1
        KonsolTD(p) = "g_restart_fast^^^^Быстрый рестарт^Быстрый рестарт" : p = p + 1
        KonsolTD(p) = "g_swapteams^^^^Смена команд местами в Охоте за Артефактом^Меняет команды местами в режиме ArtefactHunt" : p = p + 1
        KonsolTD(p) = "get_server_address^^^^Показать IP-адрес сервера^Выводит IP-адрес сервера" : p = p + 1
        ' The command field may contain a space. Here the "ra" prefix is part of the text to send,
        ' and the long description of the next row says it needs remote administrator rights.
        ' Splitting on "^" keeps the prefix and command together.
        KonsolTD(p) = "ra config_dump_all^^^^Загружает дампы параметров^Загружает дампы параметров конфигурации всех подключенных к серверу игроков." : p = p + 1
        ' The default lookup searches for " RA SCREENSHOT_ALL " in upper case. A settings line
        ' must hold both words with one space between them to match.
        KonsolTD(p) = "ra screenshot_all^^^^Загружает скриншоты со всех игроков^Загружает скриншоты со всех игроков, подключенных к сеерверу. Необходим префикс ra и права удаленного администратора" : p = p + 1
        ' The dump request here and the screenshot request on the next row take a session
        ' identifier as free text from TextBox14.
        KonsolTD(p) = "make_config_dump^^^String^Загружает конфиг-дамп с игрока с указанным идентификатором сессии^Загружает конфиг-дамп с игрока с указанным идентификатором сессии" : p = p + 1
        KonsolTD(p) = "make_screenshot^^^String^Загружает скриншот с игрока с указанным идентификатором сессии^Загружает скриншот с игрока с указанным идентификатором сессии" : p = p + 1
        ' The name begins with "mm_mm_" and is used exactly so, both when it is copied and when it
        ' is searched for in the settings files.
        KonsolTD(p) = "mm_mm_net_srv_dedicated^^^on/off^Опция 'Выделенный сервер'^Опция 'Выделенный сервер'" : p = p + 1
        KonsolTD(p) = "mm_net_con_publicserver^^^on/off^Опция 'Интернет-сервер'^Опция 'Интернет-сервер'" : p = p + 1
        ' The spectator count runs from 1 to 32. The on/off row after it switches spectator mode
        ' itself.
        KonsolTD(p) = "mm_net_con_spectator^1^32^^Опция 'Количество наблюдателей'^Опция 'Количество наблюдателей'" : p = p + 1
        KonsolTD(p) = "mm_net_con_spectator_on^^^on/off^Опция 'Наблюдатель'.^Опция 'Наблюдатель'. Включение этой опции не дает возможности играть на невыделенном сервере, на экран выводится надпись 'Server works in spectrator mode'" : p = p + 1
        KonsolTD(p) = "mm_net_player_name^^^String^Опция 'Ник'^Опция 'Ник'" : p = p + 1
        ' Game modes here are st_ tokens, while sv_changegametype further down takes short forms
        ' such as tdm and dm. Each row stores the tokens its own command accepts.
        KonsolTD(p) = "mm_net_srv_gamemode^^^st_deathmatch/st_team_deathmatch/st_artefacthunt/st_capture_the_artefact^Опция 'Режим'^Опция 'Режим'" : p = p + 1
        ' The range is 2 to 32, so the spinner starts at 2 when this row is selected.
        KonsolTD(p) = "mm_net_srv_maxplayers^2^32^^Опция 'Макс. игроков'^Опция 'Макс. игроков'" : p = p + 1
        KonsolTD(p) = "mm_net_srv_name^^^String^Опция 'Имя сервера'^Опция 'Имя сервера'" : p = p + 1
        ' The bounds 0 to 2 match the three numbered choices spelled out in the long description.
        KonsolTD(p) = "mm_net_srv_reinforcement_type^0^2^^'Опции рождения'^'Опции рождения': 0 - Рождение, 1 - Подкрепление, 2 - Захват артефакта" : p = p + 1
        KonsolTD(p) = "mm_net_weather_rateofchange^0.000^100.000^^Опция 'Коэф. изменения погоды'^Опция 'Коэф. изменения погоды" : p = p + 1
        ' The six filter rows from here on all use on/off.
        KonsolTD(p) = "mm_net_filter_empty^^^on/off^Фильтр 'Пустой'^Фильтр 'Пустой'" : p = p + 1
        KonsolTD(p) = "mm_net_filter_full^^^on/off^Фильтр 'Полный'^Фильтр 'Полный'" : p = p + 1
        KonsolTD(p) = "mm_net_filter_listen^^^on/off^Фильтр 'Не выделенные'^Фильтр 'Не выделенные'" : p = p + 1
        KonsolTD(p) = "mm_net_filter_pass^^^on/off^Фильтр 'С паролем'^Фильтр 'С паролем'" : p = p + 1
        KonsolTD(p) = "mm_net_filter_wo_ff^^^on/off^Фильтр 'Без огня союзников'^Фильтр 'Без огня союзников'" : p = p + 1
        KonsolTD(p) = "mm_net_filter_wo_pass^^^on/off^Фильтр 'Баз пароля'^Фильтр 'Баз пароля'" : p = p + 1
        ' name is a short common word, so the whole-word search for defaults described at the load
        ' row can match " name " in other lines. A match in all_server_settings.ltx overrides one
        ' from user.ltx.
        KonsolTD(p) = "name^^^String^Ваш ник в игре^Устанавливает ник в сетевой игре" : p = p + 1
        KonsolTD(p) = "net_cl_clearstats^^^^Очищает сетевую статистику клиента^Очищает сетевую статистику клиента" : p = p + 1
        ' The interpolation type uses integer bounds 0 to 2, while net_cl_interpolation on the
        ' next row is fractional, from -1 to 1.
        KonsolTD(p) = "net_cl_icurvetype^0^2^^Тип интерполяции передвижения объектов между обновлениями во время игры^Тип интерполяции передвижения объектов между обновлениями во время игры" : p = p + 1
        KonsolTD(p) = "net_cl_interpolation^-1.000^1.000^^Параметр, влияющий на интерполяцию передвижения объектов^Параметр, влияющий на интерполяцию передвижения объектов" : p = p + 1
        ' As in flush, the backslash in the log path is kept literally.
        KonsolTD(p) = "net_cl_log_data^^^on/off^Включить лог клиента^Запись информации клиента в специальный лог-файл logs\net_cl_log.log" : p = p + 1
        KonsolTD(p) = "net_cl_resync^^^^Выполняет принудительную синхронизацию времени^Выполняет принудительную синхронизацию времени" : p = p + 1
        ' The long description limits compression to messages larger than 36 bytes.
        KonsolTD(p) = "net_compressor_enabled^^^on/off^Включает компрессию трафика^Включает компрессию трафика для сообщений, больших 36 байт" : p = p + 1
        KonsolTD(p) = "net_compressor_gather_stats^^^on/off^Сбор статистики компрессии трафика^Сбор статистики компрессии трафика" : p = p + 1
        ' This row has two options and an empty sixth field, so TextBox4 is cleared when it is
        ' selected.
        KonsolTD(p) = "net_compressor_status^^^info/info_full^Выводит статистику компрессора трафика^" : p = p + 1
        KonsolTD(p) = "net_dbg_dump_export_obj^^^on/off^Вывод отладочных сообщений по экспорту объектов^Вывод отладочных сообщений по экспорту объектов для передачи по сети в лог" : p = p + 1
        KonsolTD(p) = "net_dbg_dump_import_obj^^^on/off^Вывод отладочных сообщений по импорту объектов^Вывод отладочных сообщений по импорту объектов для передачи по сети в лог" : p = p + 1
        KonsolTD(p) = "net_dbg_dump_update_read^^^on/off^Вывод отладочных сообщений по чтению объектов^Вывод отладочных сообщений по чтению объектов при передаче по сети или загрузке и создании игры в лог" : p = p + 1
        ' The read and write debug rows share the same short description, so their list labels are
        ' identical. Only the long descriptions tell loading from saving.
        KonsolTD(p) = "net_dbg_dump_update_write^^^on/off^Вывод отладочных сообщений по чтению объектов^Вывод отладочных сообщений по чтению объектов при передаче по сети или сохранении игры в лог" : p = p + 1
        ' The value is in milliseconds, from 0 to 64.
        KonsolTD(p) = "net_dedicated_sleep^0^64^^Сон сервера^Количество миллисекунд, на которые выделенный сервер 'заснёт' после своего обновления" : p = p + 1
        KonsolTD(p) = "net_sv_clearstats^^^^Очищает сетевую статистику каждого клиента^Очищает сетевую статистику каждого клиента" : p = p + 1
        KonsolTD(p) = "net_sv_log_data^^^on/off^Запись информации сервера в специальный лог-файл^Запись информации сервера в специальный лог-файл logs\net_sv_log.log" : p = p + 1
        ' The bound is a count of queued messages, from 0 to 10, not a time.
        KonsolTD(p) = "net_sv_pending_lim^0^10^^Порог количества сообщений в очереди^Порог количества сообщений в очереди, в случае превышения которого считается, что клиент не отвечает. После указанного количества неудачных попыток связь считается разорванной." : p = p + 1
        ' The update rate runs from 1 to 100, the same range as sv_console_update_rate further
        ' down.
        KonsolTD(p) = "net_sv_update_rate^1^100^^Частота обновления сервера^Частота обновления сервера" : p = p + 1
        ' The long description ends with a space. The last field is taken as the whole remainder
        ' of the row, so that space reaches TextBox4.
        KonsolTD(p) = "sv_activated_return^^^0/1^Включает возврат артефакта активацией^Включает возврат артефакта активацией " : p = p + 1
        ' Arguments given in angle brackets in the long description, map name then version, are
        ' part of the help text, not separate fields.
        KonsolTD(p) = "sv_addmap^^^String^Добавляет карту в список автосмены^Добавляет карту в список автосмены <имя карты> <версия>" : p = p + 1
        ' The sv_ toggle rows here write 0/1 rather than 1/0. ComboLoad gets the options in the
        ' order they are written.
        KonsolTD(p) = "sv_anomalies_enabled^^^0/1^Аномалии^Включает аномалии" : p = p + 1
        ' Anomaly time runs from 0 to 180, and the artefact delays below go up to 600. The units
        ' come only from the descriptions.
        KonsolTD(p) = "sv_anomalies_length^0^180^^Время аномалий^Устанавливает время работы каждого набора аномалий" : p = p + 1
        KonsolTD(p) = "sv_artefect_respawn_delta^0^600^^Перерыв перед появлением артефакта^Устанавливает время, которое проходит с момента доставки артефакта на базу до появления нового артефакта" : p = p + 1
        KonsolTD(p) = "sv_artefact_returning_time^0^300^^Перерыв перед возвращением артефакта^Устанавливает время в секундах, через которое артефакт будет возвращен на базу, если его выронили (в режиме CTA)" : p = p + 1
        KonsolTD(p) = "sv_artefact_spawn_force^^^0/1^sv_artefact_spawn_force^Описания нет" : p = p + 1
        KonsolTD(p) = "sv_artefact_stay_time^0^180^^Время существования артефакта^Устанавливает время, по истечении которого артефакт уничтожается, если его никто не подобрал с момента появления или потери игроком" : p = p + 1
        ' A lower bound of 1 keeps the artefact limit from starting at 0 when this row is
        ' selected.
        KonsolTD(p) = "sv_artefacts_count^1^100^^Лимит артефактов^Устанавливает лимит артефактов" : p = p + 1
        KonsolTD(p) = "sv_auto_team_balance^^^0/1^Автобаланс команд^Включает автоматическое рапределение игроков по командам для сохранения баланса" : p = p + 1
        KonsolTD(p) = "sv_auto_team_swap^^^0/1^Смена команд в каждом раунде^Включает автоматическую смену команд местами после завершения матча" : p = p + 1
        ' The player and the number of seconds both go into the single TextBox14 value, which is
        ' copied after one space.
        KonsolTD(p) = "sv_banplayer^^^String^Бан игрока^Выполняет бан указанного игрока на указанное количество секунд" : p = p + 1
        ' The long description gives the argument order, hash then seconds. TextBox14's text is
        ' passed on unchanged, with no check of that order.
        KonsolTD(p) = "sv_banplayer_by_digest^^^String^Бан игрока по хеш-коду^Выполняет бан указанного хеш-кода на указанное количество секунд <хеш-код> <время в секундах>" : p = p + 1
        KonsolTD(p) = "sv_banplayer_ip^^^String^Бан игрока по IP^Выполняет бан указанного IP-адреса на указанное количество секунд <время в секундах>" : p = p + 1
        KonsolTD(p) = "sv_bearercantsprint^^^0/1^Возможность бежать с артефактом^Запрещает передвигаться спринтом игроку, несущему артефакт" : p = p + 1
        ' tdm, dm, cta and ah are the short game-type tokens for this command.
        KonsolTD(p) = "sv_changegametype^^^tdm/dm/cta/ah^Изменить тип игры^Изменяет режим игры" : p = p + 1
        ' Per the long description, a map name must be followed by its version, and stock maps use
        ' 1.0.
        KonsolTD(p) = "sv_changelevel^^^String^Изменить карту^Изменяет карту. После имени карты необходимо указать ее версию; все штатные карты имеют версию 1.0" : p = p + 1
        ' Map, version and mode all go into the one TextBox14 value, separated as the user types
        ' them.
        KonsolTD(p) = "sv_changelevelgametype^^^String^Изменяет карту и режим игры^Изменяет карту и режим игры <имя карты> <версия> <режим>" : p = p + 1
        KonsolTD(p) = "sv_client_reconnect_time^0^60^^Время в минутах, в течение которого на сервере хранится статистика отсоединившихся игроков^Время в минутах, в течение которого на сервере хранится статистика отсоединившихся игроков" : p = p + 1
        KonsolTD(p) = "sv_console_update_rate^1^100^^Скорость обновления консоли^Частота обновления консоли выделенного сервера" : p = p + 1
        KonsolTD(p) = "sv_dmgblockindicator^^^0/1^Включает отображение индикаторов неуязвимости^Включает отображение индикаторов неуязвимости" : p = p + 1
        ' The invulnerability time runs from 0 to 600 seconds. The indicator toggle for it is the
        ' 0/1 row just above.
        KonsolTD(p) = "sv_dmgblocktime^0^600^^Время неуязвимости игрока^Устанавливает время в секундах, в течение которого игроки неуязвимы после рождения" : p = p + 1
        ' sv_dump_online_statistics takes no argument. Its _period row below is the one CheckBox48
        ' sends with the value 1.
        KonsolTD(p) = "sv_dump_online_statistics^^^^Записывает текущую статистику в дамп^Записывает текущую статистику в дамп" : p = p + 1
        ' CheckBox48's handler sends this command with the value 1 through statusworld in both of
        ' its branches. This row offers the full 0 to 60 range instead.
        KonsolTD(p) = "sv_dump_online_statistics_period^0^60^^Устанавливает период обновления дампа статистики^Устанавливает период обновления дампа статистики" : p = p + 1
        ' The bound goes up to 3600 seconds, one hour, with 0 as the lower bound.
        KonsolTD(p) = "sv_forcerespawn^0^3600^^Принудительно рождать через время в секундах^Включает принудительное рождение мертвых игроков" : p = p + 1
        KonsolTD(p) = "sv_fraglimit^0^100^^Лимит фрагов^Устанавливает лимит фрагов" : p = p + 1
        KonsolTD(p) = "sv_friendly_indicators^^^0/1^Флажок над головой дружественных игроков^Включает отображение индикаторов союзников" : p = p + 1
        KonsolTD(p) = "sv_friendly_names^^^0/1^Имёна над головой дружественных игроков^Включает отображение ников союзников" : p = p + 1
        ' The coefficient can go up to 2, which is above 1. The spinner starts at 0 when this row
        ' is selected.
        KonsolTD(p) = "sv_friendlyfire^0.000^2.000^^Коэффициент повреждения дружественных игроков^Устанавливает коэффициент повреждений, которые получают игроки от союзников" : p = p + 1
        KonsolTD(p) = "sv_hail_to_winner_time^0^60^^Время на приветствие победителя^Устанавливает время, в течение которого после завершения матча отображается приветствие победившей команды" : p = p + 1
        KonsolTD(p) = "sv_invincible_time^0^60^^sv_invincible_time^Описания нет" : p = p + 1
        ' sv_kick accepts either a nick or a session identifier as free text.
        KonsolTD(p) = "sv_kick^^^String^Выбрасывает игрока^Выбрасывает игрока с указанным ником/идентификатором сессии" : p = p + 1
        ' The three list commands take no argument.
        KonsolTD(p) = "sv_listmaps^^^^Список карт^Выводит список автосмены карт" : p = p + 1
        KonsolTD(p) = "sv_listplayers^^^^Список игроков^Выводит список игроков, подключенных к серверу" : p = p + 1
        KonsolTD(p) = "sv_listplayers_banned^^^^Список забаненных игроков^Выводит список забаненых игроков" : p = p + 1
        ' The bound is the ping limit, from 1 to 2000. The long description adds the kick rule:
        ' five times over the limit.
        KonsolTD(p) = "sv_max_ping_limit^1^2000^^Максимальный пинг^Устанавливает лимит пинга, при превышении которого игроку показывается предупреждение. После 5 превышений этого лимита игрок автоматически выбрасывается" : p = p + 1
        ' sv_nextanomalyset, sv_nextmap and sv_prevmap take no argument.
        KonsolTD(p) = "sv_nextanomalyset^^^^Активировать следующую аномалию^Активирует следующий набор аномалий на карте" : p = p + 1
        KonsolTD(p) = "sv_nextmap^^^^Следующая карта^Изменяет карту на следующую из списка автосмены" : p = p + 1
        KonsolTD(p) = "sv_pda_hunt^^^0/1^Давать бонус (100р) за подобранный хабар^Активирует раздачу бонусных денег за поднятые рюкзаки убитых врагов" : p = p + 1
        KonsolTD(p) = "sv_prevmap^^^^Предыдущая карта^Изменяет карту на предудущую из списка автосмены" : p = p + 1
        ' The lower bound of -1 is a special value, not just the low end of the range. Per the
        ' long description it disables respawn.
        KonsolTD(p) = "sv_reinforcement_time^-1^3600^^Устанавливает время, в течение которого убитые игроки ждут рождения в режиме AH^Устанавливает время, в течение которого убитые игроки ждут рождения в режиме AH. Значение -1 запрещает повторное рождение" : p = p + 1
        ' An options list may hold negative values. Here each of -1, 0 and 1 is a distinct mode,
        ' explained in the long description.
        KonsolTD(p) = "sv_remove_corpse^^^-1/0/1^Устанавливает режим уборки тел мертвых игроков^Устанавливает режим уборки тел мертвых игроков: -1 - не убирать никогда, 0 - убирать через некоторое время после рождения, 1 - убирать сразу после рождения" : p = p + 1
        ' This row has the same three modes as sv_remove_corpse, -1, 0 and 1. Per the
        ' descriptions, the timing here counts from death rather than from respawn.
        KonsolTD(p) = "sv_remove_weapon^^^-1/0/1^Устанавливает режим уборки оружия убитых игроков^Устанавливает режим уборки оружия убитых игроков: -1 - не убирать никогда, 0 - убирать через некоторое время после смерти, 1 - убирать сразу после смерти" : p = p + 1
        ' sv_return_to_base takes no argument, while sv_returnplayers on the next row is a 0/1
        ' setting. The names are close, but the rows differ in kind.
        KonsolTD(p) = "sv_return_to_base^^^^Возвращает всех игроков на свои базы^Возвращает всех игроков на свои базы (в режимах AH и CTA)" : p = p + 1
        KonsolTD(p) = "sv_returnplayers^^^0/1^Возвращение игроков на базу^Включает возврат всех игроков на свои базы после доставки артефакта на базу" : p = p + 1
        ' The upper bound of 60000 is the widest integer range in the table.
        KonsolTD(p) = "sv_rpoint_freeze_time^0^60000^^sv_rpoint_freeze_time^Описания нет" : p = p + 1
        KonsolTD(p) = "sv_saveconfigs^^^0/1^Включает сохренение загруженных конфиг-дампов^Включает сохренение загруженных конфиг-дампов" : p = p + 1
        KonsolTD(p) = "sv_savescreenshots^^^0/1^Включает сохранение загруженных скриншотов^Включает сохранение загруженных скриншотов" : p = p + 1
        ' The bounds have two decimals, 0.00 and 23.59. Val reads 23.59 as an ordinary decimal
        ' number, so the spinner does not treat the fraction as minutes.
        KonsolTD(p) = "sv_setenvtime^0.00^23.59^^Устанавливает время суток в игре^Устанавливает время суток в игре" : p = p + 1
        ' The weather options are eight literal tokens, starting with map. The chosen item is
        ' copied after one space.
        KonsolTD(p) = "sv_setweather^^^map/night/morning/day/tuman/rain/evening/sun_shafts^Устанавливает погоду^Устанавливает погоду" : p = p + 1
        KonsolTD(p) = "sv_shieldedbases^^^0/1^Включает неуязвимость игроков на своих базах в режимах AH и CTA^Включает неуязвимость игроков на своих базах в режимах AH и CTA" : p = p + 1
        KonsolTD(p) = "sv_show_player_scores_time^1^20^^sv_show_player_scores_time^Описания нет" : p = p + 1
        ' The five spectator rows from here on end in "^" with nothing after it, so TextBox4 is
        ' cleared when any of them is selected.
        KonsolTD(p) = "sv_spectr_firsteye^^^0/1^Наблюдатель от первого лица^" : p = p + 1
        KonsolTD(p) = "sv_spectr_freefly^^^0/1^Наблюдатель в свободном полете^" : p = p + 1
        KonsolTD(p) = "sv_spectr_freelook^^^0/1^Наблюдатель от третьего лица^" : p = p + 1
        KonsolTD(p) = "sv_spectr_lookat^^^0/1^Наблюдатель привязанный^" : p = p + 1
        KonsolTD(p) = "sv_spectr_teamcamera^^^0/1^Наблюдатель только своей команды^" : p = p + 1
        ' The digit after the space is a team number that is part of the command text. Team 1 and
        ' team 2 each get their own row with the same range.
        KonsolTD(p) = "sv_startteammoney 1^0^1000000^^Устанавливает количество стартовых денег^Устанавливает количество стартовых денег для свободы" : p = p + 1
        ' The default lookup searches for the whole name including the team digit. For a settings
        ' line "sv_startteammoney 2 5000", the padded line holds the match at position 1. Mid then
        ' starts at 1 + 19 + 1 = 21, the space after the digit, and trimming leaves "5000".
        KonsolTD(p) = "sv_startteammoney 2^0^1000000^^Устанавливает количество стартовых денег^Устанавливает количество стартовых денег для наеников" : p = p + 1
        ' CheckBox48 also sends sv_statistic_collect, with the value 1, in both of its branches.
        KonsolTD(p) = "sv_statistic_collect^^^0/1^Включает ведение расширенной статистики^Включает ведение расширенной статистики" : p = p + 1
        ' sv_statistic_save takes no argument, both here and in CheckBox48's handler. Its long
        ' description repeats sv_statistic_collect's.
        KonsolTD(p) = "sv_statistic_save^^^^Сохранение статистики^Включает ведение расширенной статистики" : p = p + 1
        ' The all_server_settings.ltx named here is also the file the list handler reads defaults
        ' from in the TextBox22 folder, after user.ltx.
        KonsolTD(p) = "sv_status^^^^Загружает конфиг all_server_settings.ltx^Загружает конфиг all_server_settings.ltx" : p = p + 1
        KonsolTD(p) = "sv_teamkill_limit^0^100^^Устанавливает максимальное количество союзников, которое игроки могут убить^Устанавливает максимальное количество союзников, которое игроки могут убить" : p = p + 1
        ' For its threshold, this punishment row refers to sv_teamkill_limit on the row above.
        KonsolTD(p) = "sv_teamkill_punish^^^0/1^Активирует автоматическое выбрасывание игроков^Активирует автоматическое выбрасывание игроков, которые убили столько союзников, сколько установлено параметром sv_teamkill_limit" : p = p + 1
        KonsolTD(p) = "sv_timelimit^0^180^^Лимит времени^Устанавливает лимит времени матча" : p = p + 1
        ' Both unban rows are free text: an identifier here and an IP address on the next row.
        KonsolTD(p) = "sv_unbanplayer^^^String^Снимает бан с игрока^Снимает бан с игрока с указанным идентификатором" : p = p + 1
        KonsolTD(p) = "sv_unbanplayer_ip^^^String^Снимает бан с IP-адреса^Снимает бан с указанного IP-адреса" : p = p + 1
        ' The range is 0 to 255, which fits one byte.
        KonsolTD(p) = "sv_vote_enabled^0^255^^Возможность голосования^Контролирует разрешенные пункты голосования" : p = p + 1
        ' This server toggle writes 1/0, unlike the 0/1 of the sv_ toggles around it. ComboLoad
        ' receives the options in the order written.
        KonsolTD(p) = "sv_vote_participants^^^1/0^Отключает учет голосов непроголосовавших игроков^Отключает учет голосов непроголосовавших игроков" : p = p + 1
        ' Bounds of 0 to 1 make the quota a fraction, so half the players is 0.5, even though the
        ' description speaks of a percent.
        KonsolTD(p) = "sv_vote_quota^0.000^1.000^^Процент для успешного голосования^Устанавливает процент игроков, по достижении которого голосование считается успешным" : p = p + 1
        ' The vote time starts at 0.5, its lower bound, when this row is selected.
        KonsolTD(p) = "sv_vote_time^0.500^10.000^^Время на голосование^Устанавливает время голосования" : p = p + 1
        ' sv_votestop takes no argument.
        KonsolTD(p) = "sv_votestop^^^^Анулирование голосования^Останавливает текущее голосование" : p = p + 1
        ' This is the last row, so its index becomes KonsolId. It has a command name, so no header
        ' sits at the end of the table, and stepping past a header always finds a following row.
        KonsolTD(p) = "sv_warm_up^0^3600^^Время на разминку в мультиплеере^Устанавливает время разминки в секундах" : p = p + 1
        ' p has been advanced past the last row written, so p - 1 is the index of that row. For
        ' example, with rows at 0, 1 and 2, p ends at 3 and KonsolId becomes 2. Any non-zero value
        ' also blocks a refill through the check at the top.
        KonsolId = p - 1
        ' KonsolId is set before KonsolLoad runs, so anything KonsolLoad reads from KonsolId
        ' already holds the final index.
        KonsolLoad()
    End Sub
End Class
