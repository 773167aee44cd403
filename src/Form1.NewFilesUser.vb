' Creates a default settings file named user.ltx inside a given folder, but only when that folder
' doesn't already hold one. NewFilesUser first checks for the file, then builds the whole content
' as a single string of "name value" lines and writes it in one go through the Visual Basic
' file-number API. Because the existence check comes before the write, and the write opens in
' output mode, an existing file is left untouched while a missing one is created with the same
' fixed values. The routine uses the class member KeyEnter as the separator written after each
' line.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.IO.Compression


Partial Public Class Form1
    Inherits Form





    Private Sub NewFilesUser(ByVal Cotalog)
        ' The early exit is what keeps a user's own settings, because the OpenMode.Output open
        ' below would otherwise truncate and replace an existing file. The check and the write are
        ' separate steps, so a file that appears between them is still overwritten.
        If My.Computer.FileSystem.FileExists(Cotalog + "user.ltx") = True Then Exit Sub
        ' Concatenates every setting into one string, each "name value" entry followed by
        ' KeyEnter, the last entry included, so the text ends with a separator. All values are
        ' constants, and neither the parameter nor any form state changes them, so every created
        ' file has the same content. Entries keep the order listed, beginning with the _preset
        ' line and ending with wpn_aim_toggle.
        Dim UserLtx As String = "_preset Default" & KeyEnter _
& "ai_use_torch_dynamic_lights on" & KeyEnter _
& "bemsg 1" & KeyEnter _
& "unbindall" & KeyEnter _
& "cam_inert 0.21" & KeyEnter _
& "cam_slide_inert 0.25" & KeyEnter _
& "cl_cod_pickup_mode 1" & KeyEnter _
& "cl_dynamiccrosshair on" & KeyEnter _
& "con_sensitive 0.15" & KeyEnter _
& "draw_downloads 1" & KeyEnter _
& "g_always_run on" & KeyEnter _
& "g_autopickup off" & KeyEnter _
& "g_backrun off" & KeyEnter _
& "g_corpsenum 10" & KeyEnter _
& "g_dynamic_music off" & KeyEnter _
& "g_eventdelay 0" & KeyEnter _
& "g_game_difficulty gd_master" & KeyEnter _
& "hud_crosshair on" & KeyEnter _
& "hud_crosshair_dist off" & KeyEnter _
& "hud_info on" & KeyEnter _
& "hud_weapon on" & KeyEnter _
& "mm_mm_net_srv_dedicated off" & KeyEnter _
& "mm_net_con_publicserver off" & KeyEnter _
& "mm_net_con_spectator 20" & KeyEnter _
& "mm_net_con_spectator_on off" & KeyEnter _
& "mm_net_filter_battleye on" & KeyEnter _
& "mm_net_filter_empty on" & KeyEnter _
& "mm_net_filter_full on" & KeyEnter _
& "mm_net_filter_listen on" & KeyEnter _
& "mm_net_filter_pass on" & KeyEnter _
& "mm_net_filter_wo_ff on" & KeyEnter _
& "mm_net_filter_wo_pass on" & KeyEnter _
& "mm_net_srv_gamemode st_deathmatch" & KeyEnter _
& "mm_net_srv_maxplayers 32" & KeyEnter _
& "mm_net_srv_name SHKODA" & KeyEnter _
& "mm_net_srv_reinforcement_type 1" & KeyEnter _
& "mm_net_use_battleye off" & KeyEnter _
& "mm_net_weather_rateofchange 1." & KeyEnter _
& "mouse_invert off" & KeyEnter _
& "mouse_sens 0.12" & KeyEnter _
& "net_cl_icurvesize 0" & KeyEnter _
& "net_cl_icurvetype 0" & KeyEnter _
& "net_cl_interpolation 0." & KeyEnter _
& "net_cl_log_data off" & KeyEnter _
& "net_compressor_enabled 0" & KeyEnter _
& "net_compressor_gather_stats 0" & KeyEnter _
& "net_dbg_dump_export_obj 0" & KeyEnter _
& "net_dbg_dump_import_obj 0" & KeyEnter _
& "net_dbg_dump_update_read 0" & KeyEnter _
& "net_dbg_dump_update_write 0" & KeyEnter _
& "net_dedicated_sleep 5" & KeyEnter _
& "net_sv_gpmode 0" & KeyEnter _
& "net_sv_log_data off" & KeyEnter _
& "net_sv_pending_lim 2" & KeyEnter _
& "net_sv_update_rate 30" & KeyEnter _
& "ph_frequency 100.00000" & KeyEnter _
& "ph_iterations 18" & KeyEnter _
& "r1_dlights on" & KeyEnter _
& "r1_dlights_clip 30." & KeyEnter _
& "r1_fog_luminance 1." & KeyEnter _
& "r1_glows_per_frame 16" & KeyEnter _
& "r1_lmodel_lerp 0.1" & KeyEnter _
& "r1_no_detail_textures off" & KeyEnter _
& "r1_pps_u 0." & KeyEnter _
& "r1_pps_v 0." & KeyEnter _
& "r1_ssa_lod_a 64." & KeyEnter _
& "r1_ssa_lod_b 48." & KeyEnter _
& "r1_tf_mipbias 0." & KeyEnter _
& "r2_aa off" & KeyEnter _
& "r2_aa_break 0.800000,0.100000,0.000000" & KeyEnter _
& "r2_aa_kernel 0.5" & KeyEnter _
& "r2_aa_weight 0.250000,0.250000,0.000000" & KeyEnter _
& "r2_allow_r1_lights off" & KeyEnter _
& "r2_detail_bump off" & KeyEnter _
& "r2_dof -1.400000,0.000000,250.000000" & KeyEnter _
& "r2_dof_enable off" & KeyEnter _
& "r2_dof_kernel 7." & KeyEnter _
& "r2_dof_sky 30." & KeyEnter _
& "r2_exp_donttest_shad off" & KeyEnter _
& "r2_gi off" & KeyEnter _
& "r2_gi_clip 0.001" & KeyEnter _
& "r2_gi_depth 1" & KeyEnter _
& "r2_gi_photons 16" & KeyEnter _
& "r2_gi_refl 0.9" & KeyEnter _
& "r2_gloss_factor 3." & KeyEnter _
& "r2_ls_bloom_fast off" & KeyEnter _
& "r2_ls_bloom_kernel_b 0.7" & KeyEnter _
& "r2_ls_bloom_kernel_g 3.3" & KeyEnter _
& "r2_ls_bloom_kernel_scale 1." & KeyEnter _
& "r2_ls_bloom_speed 10." & KeyEnter _
& "r2_ls_bloom_threshold 0.3" & KeyEnter _
& "r2_ls_depth_bias -0.0001" & KeyEnter _
& "r2_ls_depth_scale 1.00001" & KeyEnter _
& "r2_ls_dsm_kernel 0.7" & KeyEnter _
& "r2_ls_psm_kernel 0.7" & KeyEnter _
& "r2_ls_squality 1." & KeyEnter _
& "r2_ls_ssm_kernel 0.7" & KeyEnter _
& "r2_mblur 0.5" & KeyEnter _
& "r2_parallax_h 0.02" & KeyEnter _
& "r2_slight_fade 1." & KeyEnter _
& "r2_soft_particles off" & KeyEnter _
& "r2_soft_water off" & KeyEnter _
& "r2_ssa_lod_a 48." & KeyEnter _
& "r2_ssa_lod_b 32." & KeyEnter _
& "r2_ssao st_opt_off" & KeyEnter _
& "r2_ssao_blur off" & KeyEnter _
& "r2_ssao_half_data on" & KeyEnter _
& "r2_ssao_hbao off" & KeyEnter _
& "r2_ssao_hdao off" & KeyEnter _
& "r2_ssao_opt_data off" & KeyEnter _
& "r2_steep_parallax off" & KeyEnter _
& "r2_sun on" & KeyEnter _
& "r2_sun_depth_far_bias 0." & KeyEnter _
& "r2_sun_depth_far_scale 1." & KeyEnter _
& "r2_sun_depth_near_bias -0.00004" & KeyEnter _
& "r2_sun_depth_near_scale 1.00001" & KeyEnter _
& "r2_sun_details off" & KeyEnter _
& "r2_sun_focus off" & KeyEnter _
& "r2_sun_lumscale 1." & KeyEnter _
& "r2_sun_lumscale_amb 1." & KeyEnter _
& "r2_sun_lumscale_hemi 1." & KeyEnter _
& "r2_sun_near 12." & KeyEnter _
& "r2_sun_near_border 0.75" & KeyEnter _
& "r2_sun_quality st_opt_low" & KeyEnter _
& "r2_sun_shafts st_opt_off" & KeyEnter _
& "r2_sun_tsm off" & KeyEnter _
& "r2_sun_tsm_bias -0.05" & KeyEnter _
& "r2_sun_tsm_proj 0.18" & KeyEnter _
& "r2_tf_mipbias 0." & KeyEnter _
& "r2_tonemap off" & KeyEnter _
& "r2_tonemap_adaptation 5." & KeyEnter _
& "r2_tonemap_amount 0.5" & KeyEnter _
& "r2_tonemap_lowlum 0.001" & KeyEnter _
& "r2_tonemap_middlegray 0.25" & KeyEnter _
& "r2_volumetric_lights off" & KeyEnter _
& "r2_wait_sleep 0" & KeyEnter _
& "r2_zfill off" & KeyEnter _
& "r2_zfill_depth 0.1" & KeyEnter _
& "r2em 0." & KeyEnter _
& "r3_dynamic_wet_surfaces on" & KeyEnter _
& "r3_dynamic_wet_surfaces_far 30." & KeyEnter _
& "r3_dynamic_wet_surfaces_near 10." & KeyEnter _
& "r3_dynamic_wet_surfaces_sm_res 256" & KeyEnter _
& "r3_gbuffer_opt on" & KeyEnter _
& "r3_minmax_sm autodetect" & KeyEnter _
& "r3_msaa st_opt_off" & KeyEnter _
& "r3_msaa_alphatest st_opt_off" & KeyEnter _
& "r3_use_dx10_1 off" & KeyEnter _
& "r3_volumetric_smoke on" & KeyEnter _
& "r__detail_density 0.3" & KeyEnter _
& "r__dtex_range 50." & KeyEnter _
& "r__geometry_lod 1." & KeyEnter _
& "r__supersample 1" & KeyEnter _
& "r__tf_aniso 4" & KeyEnter _
& "r__wallmark_ttl 300." & KeyEnter _
& "renderer renderer_r1" & KeyEnter _
& "rs_c_brightness 1." & KeyEnter _
& "rs_c_contrast 1." & KeyEnter _
& "rs_c_gamma 1." & KeyEnter _
& "rs_cam_pos off" & KeyEnter _
& "rs_fullscreen on" & KeyEnter _
& "rs_refresh_60hz off" & KeyEnter _
& "rs_skeleton_update 32" & KeyEnter _
& "rs_stats off" & KeyEnter _
& "rs_v_sync off" & KeyEnter _
& "rs_vis_distance 1." & KeyEnter _
& "snd_acceleration on" & KeyEnter _
& "snd_cache_size 16" & KeyEnter _
& "snd_efx on" & KeyEnter _
& "snd_targets 16" & KeyEnter _
& "snd_volume_eff 1." & KeyEnter _
& "snd_volume_music 0.7" & KeyEnter _
& "sv_activated_return 0" & KeyEnter _
& "sv_anomalies_enabled 1" & KeyEnter _
& "sv_anomalies_length 0" & KeyEnter _
& "sv_artefact_respawn_delta 0" & KeyEnter _
& "sv_artefact_returning_time 45" & KeyEnter _
& "sv_artefact_spawn_force 0" & KeyEnter _
& "sv_artefact_stay_time 3" & KeyEnter _
& "sv_artefacts_count 10" & KeyEnter _
& "sv_auto_team_balance 0" & KeyEnter _
& "sv_auto_team_swap 0" & KeyEnter _
& "sv_bearercantsprint 1" & KeyEnter _
& "sv_client_reconnect_time 0" & KeyEnter _
& "sv_console_update_rate 10" & KeyEnter _
& "sv_dedicated_server_update_rate 100" & KeyEnter _
& "sv_dmgblockindicator 1" & KeyEnter _
& "sv_dmgblocktime 0" & KeyEnter _
& "sv_dump_online_statistics_period 0" & KeyEnter _
& "sv_forcerespawn 0" & KeyEnter _
& "sv_fraglimit 0" & KeyEnter _
& "sv_friendly_indicators 0" & KeyEnter _
& "sv_friendly_names 0" & KeyEnter _
& "sv_friendlyfire 1." & KeyEnter _
& "sv_hail_to_winner_time 7" & KeyEnter _
& "sv_invincible_time 5" & KeyEnter _
& "sv_max_ping_limit 300" & KeyEnter _
& "sv_pda_hunt 1" & KeyEnter _
& "sv_reinforcement_time 20" & KeyEnter _
& "sv_remove_corpse 0" & KeyEnter _
& "sv_remove_weapon 1" & KeyEnter _
& "sv_returnplayers 1" & KeyEnter _
& "sv_rpoint_freeze_time 0" & KeyEnter _
& "sv_saveconfigs 0" & KeyEnter _
& "sv_savescreenshots 0" & KeyEnter _
& "sv_shieldedbases 1" & KeyEnter _
& "sv_show_player_scores_time 3" & KeyEnter _
& "sv_spectr_firsteye 1" & KeyEnter _
& "sv_spectr_freefly 1" & KeyEnter _
& "sv_spectr_freelook 1" & KeyEnter _
& "sv_spectr_lookat 1" & KeyEnter _
& "sv_spectr_teamcamera 1" & KeyEnter _
& "sv_statistic_collect 0" & KeyEnter _
& "sv_teamkill_limit 3" & KeyEnter _
& "sv_teamkill_punish 0" & KeyEnter _
& "sv_timelimit 0" & KeyEnter _
& "sv_vote_enabled 88" & KeyEnter _
& "sv_vote_participants 0" & KeyEnter _
& "sv_vote_quota 0.51" & KeyEnter _
& "sv_vote_time 0.5" & KeyEnter _
& "sv_warm_up 0" & KeyEnter _
& "texture_lod 0" & KeyEnter _
& "vid_mode 1024x768" & KeyEnter _
& "wpn_aim_toggle 0" & KeyEnter

        ' File number 2 is a fixed number rather than one taken from FreeFile, so it must not
        ' already be open when this runs, or FileOpen raises an error. Output mode creates the
        ' file when it is missing and truncates it when it exists, which is why the check above
        ' guards this call.
        FileOpen(2, Cotalog + "user.ltx", OpenMode.Output)
        ' PrintLine writes the whole string and then adds its own line terminator. The text
        ' already ends with KeyEnter, so the file gets one more line end after the last setting.
        PrintLine(2, UserLtx)
        ' Closing file number 2 flushes the written text to disk and frees the number for later
        ' FileOpen calls. If FileOpen or PrintLine throws, the exception leaves the method before
        ' this line runs.
        FileClose(2)

    End Sub

End Class
