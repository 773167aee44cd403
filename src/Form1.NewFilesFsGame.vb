' Builds a filesystem definition text for the game selected in `game` and writes it as
' `<namefs>.ltx` in the folder held in `MestoPolojeniyaLTX`. Each entry is an alias, two
' true/false flags, a root alias and an optional subfolder, file mask and description. Entries
' chain through earlier aliases, so `$game_data$` sits under `$fs_root$` and configs, scripts and
' meshes sit under `$game_data$`. Only `$app_data_root$` takes the caller's folder `Cotalog`. Both
' fields used here must be set before the call, since they supply the output folder and the line
' separator.
Imports System.Math
Imports System.ComponentModel
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Win32.Registry

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Output folder for the generated `.ltx` file; the file path is this value, a backslash,
    ''' `namefs` and `.ltx`.
    ''' </summary>
    Public Shared MestoPolojeniyaLTX As Object
    ''' <summary>
    ''' Separator appended after every entry; each entry, the last one included, ends with it.
    ''' </summary>
    Dim KeyEnter As Object
    ''' <summary>
    ''' Compared as an exact string to choose the entry layout, so any other text or spacing selects
    ''' the second layout.
    ''' </summary>
    Dim game As Object
    ''' <summary>
    ''' `namefs` becomes the file name without extension, and `Cotalog` becomes the
    ''' `$app_data_root$` path.
    ''' </summary>
    Private Sub NewFilesFsGame(ByVal namefs As Object, ByVal Cotalog As Object)
        Dim dodLine As Object
        ' This layout opens with a `;` comment line naming the columns, pads columns with spaces,
        ' and adds a trailing backslash after `Cotalog`.
        If game = " & S.T.A.L.K.E.R.: Call Of Pripyat" Then
            dodLine = ";abbreviation           = recurs|notif|  root|                  add|        ext|            description" + KeyEnter
            ' With `Cotalog` "D:\Data" this entry ends in "D:\Data\" followed by `KeyEnter`.
            dodLine = dodLine + "$app_data_root$         = true | false | " + Cotalog + "\" + KeyEnter
            dodLine = dodLine + "$arch_dir$              = false| false| $fs_root$" + KeyEnter
            dodLine = dodLine + "$game_arch_mp$          = false| false| $fs_root$|            mp\" + KeyEnter
            dodLine = dodLine + "$arch_dir_levels$       = false| false| $fs_root$|            levels\" + KeyEnter
            dodLine = dodLine + "$arch_dir_resources$    = false| false| $fs_root$|            resources\" + KeyEnter
            dodLine = dodLine + "$arch_dir_localization$ = false| false| $fs_root$|            localization\" + KeyEnter
            dodLine = dodLine + "$arch_dir_patches$      = false| true|  $fs_root$|            patches\" + KeyEnter
            dodLine = dodLine + "$game_data$             = false| true|  $fs_root$|            gamedata\" + KeyEnter
            dodLine = dodLine + "$game_ai$               = true|  false| $game_data$|          ai\" + KeyEnter
            dodLine = dodLine + "$game_spawn$            = true|  false| $game_data$|          spawns\" + KeyEnter
            dodLine = dodLine + "$game_levels$           = true|  false| $game_data$|          levels\" + KeyEnter
            dodLine = dodLine + "$game_meshes$           = true|  true|  $game_data$|          meshes\|       *.ogf;*.omf|   Game Object files" + KeyEnter
            dodLine = dodLine + "$game_anims$            = true|  true|  $game_data$|          anims\|        *.anm;*.anms|  Animation files" + KeyEnter
            dodLine = dodLine + "$game_dm$               = true|  true|  $game_data$|          meshes\|       *.dm|          Detail Model files" + KeyEnter
            dodLine = dodLine + "$game_shaders$          = true|  true|  $game_data$|          shaders\" + KeyEnter
            dodLine = dodLine + "$game_sounds$           = true|  true|  $game_data$|          sounds\" + KeyEnter
            dodLine = dodLine + "$game_textures$         = true|  true|  $game_data$|          textures\" + KeyEnter
            dodLine = dodLine + "$game_config$           = true|  false| $game_data$|          configs\" + KeyEnter
            ' The weather folders resolve through `$game_config$`, which itself resolves through
            ' `$game_data$`, so they end up as gamedata\configs\environment\….
            dodLine = dodLine + "$game_weathers$         = true|  false| $game_config$|        environment\weathers" + KeyEnter
            dodLine = dodLine + "$game_weather_effects$  = true|  false| $game_config$|        environment\weather_effects" + KeyEnter
            dodLine = dodLine + "$textures$              = true|  true|  $game_data$|          textures\" + KeyEnter
            dodLine = dodLine + "$level$                 = false| false| $game_levels$" + KeyEnter
            dodLine = dodLine + "$game_scripts$          = true|  false| $game_data$|          scripts\|      *.script|      Game script files" + KeyEnter
            dodLine = dodLine + "$logs$                  = true|  false| $app_data_root$|      logs\" + KeyEnter
            dodLine = dodLine + "$screenshots$           = true|  false| $app_data_root$|      screenshots\" + KeyEnter
            dodLine = dodLine + "$game_saves$            = true|  false| $app_data_root$|      savedgames\" + KeyEnter
            dodLine = dodLine + "$downloads$             = false| false| $app_data_root$" + KeyEnter
        Else
            ' This layout has no header line, separates columns with tabs, and appends `Cotalog`
            ' without a trailing backslash. With "D:\Data" the value stays "D:\Data", so any
            ' backslash must already be part of `Cotalog`.
            dodLine = "$app_data_root$		= true|		false|	" + Cotalog + KeyEnter
            dodLine = dodLine + "$arch_dir$		= false|	false|	$fs_root$" + KeyEnter
            dodLine = dodLine + "$game_arch_mp$		= false| false| $fs_root$|		mp\" + KeyEnter
            dodLine = dodLine + "$arch_dir_levels$	= false| false| $fs_root$|		levels\" + KeyEnter
            dodLine = dodLine + "$arch_dir_resources$	= false| false| $fs_root$|		resources\" + KeyEnter
            dodLine = dodLine + "$arch_dir_localization$	= false| false| $fs_root$|		localization\" + KeyEnter
            dodLine = dodLine + "$arch_dir_patches$	= false| true|  $fs_root$|		patches\" + KeyEnter
            dodLine = dodLine + "$game_data$		= false| true|  $fs_root$|		gamedata\" + KeyEnter
            dodLine = dodLine + "$game_ai$		= true|  false| $game_data$|		ai\" + KeyEnter
            dodLine = dodLine + "$game_spawn$		= true|  false| $game_data$|		spawns\" + KeyEnter
            dodLine = dodLine + "$game_levels$		= true|  false| $game_data$|		levels\" + KeyEnter
            dodLine = dodLine + "$game_meshes$		= true|  true|  $game_data$|		meshes\|	*.ogf;*.omf|   Game Object files" + KeyEnter
            dodLine = dodLine + "$game_anims$		= true|  true|  $game_data$|		anims\|		*.anm;*.anms|  Animation files" + KeyEnter
            dodLine = dodLine + "$game_dm$		= true|  true|  $game_data$|		meshes\|		*.dm|		Detail Model files" + KeyEnter
            dodLine = dodLine + "$game_shaders$		= true|  true|  $game_data$|		shaders\" + KeyEnter
            dodLine = dodLine + "$game_sounds$		= true|  true|  $game_data$|		sounds\" + KeyEnter
            dodLine = dodLine + "$game_textures$		= true|  true|  $game_data$|		textures\" + KeyEnter
            dodLine = dodLine + "$game_config$		= true|  false| $game_data$|		configs\" + KeyEnter
            dodLine = dodLine + "$game_weathers$		= true|  false| $game_config$|		environment\weathers" + KeyEnter
            dodLine = dodLine + "$game_weather_effects$	= true|  false| $game_config$|		environment\weather_effects" + KeyEnter
            dodLine = dodLine + "$textures$		= true|  true|  $game_data$|		textures\" + KeyEnter
            dodLine = dodLine + "$level$			= false| false| $game_levels$" + KeyEnter
            dodLine = dodLine + "$game_scripts$		= true|  false| $game_data$|		scripts\|	*.script|	Game script files" + KeyEnter
            dodLine = dodLine + "$logs$			= true|  false| $app_data_root$|	logs\" + KeyEnter
            dodLine = dodLine + "$screenshots$		= true|  false| $app_data_root$|	screenshots\" + KeyEnter
            dodLine = dodLine + "$game_saves$		= true|  false| $app_data_root$|	savedgames\" + KeyEnter
            dodLine = dodLine + "$downloads$		= false| false| $app_data_root$" + KeyEnter
        End If

        ' An older file of the same name is sent to the Recycle Bin rather than overwritten in
        ' place, so the previous definitions stay recoverable. Only errors raise a dialog during
        ' the delete.
        If My.Computer.FileSystem.FileExists(MestoPolojeniyaLTX + "\" + namefs + ".ltx") = True Then
            My.Computer.FileSystem.DeleteFile(MestoPolojeniyaLTX + "\" + namefs + ".ltx", UIOption.OnlyErrorDialogs, RecycleOption.SendToRecycleBin)
        End If

        ' File number 2 is used as a fixed channel, so no other file may hold that number open
        ' while this runs. Output mode creates the file.
        FileOpen(2, MestoPolojeniyaLTX + "\" + namefs + ".ltx", OpenMode.Output)
        ' `PrintLine` adds its own line terminator after the text, so the file ends with
        ' `KeyEnter` followed by that terminator.
        PrintLine(2, dodLine)
        FileClose(2)

    End Sub

End Class
