''' <summary>
''' The strongly typed access to My\Resources.resx (placeholder art: every image is Resources\blank.png).
''' A Module, so that both My.Resources.X and My.Resources.Resources.X compile.
''' </summary>
Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property actions_top_w() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("actions_top_w", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property actions_top_w2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("actions_top_w2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow_conso2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_conso2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow_conso_red() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_conso_red", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property art_mode_cal() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("art_mode_cal", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property art_mode_off() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("art_mode_off", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property art_mode_on() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("art_mode_on", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property art_params() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("art_params", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property art_releve_conso() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("art_releve_conso", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property art_theme() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("art_theme", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property B_bullet() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("B_bullet", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property B_bullet_o() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("B_bullet_o", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property b_maj_h() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("b_maj_h", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property b_ok_Hiden() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("b_ok_Hiden", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property b_ok_hover() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("b_ok_hover", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property b_param_plus() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("b_param_plus", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property b_patch_h() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("b_patch_h", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property b_patch_i() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("b_patch_i", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bg_deg_r_btn() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bg_deg_r_btn", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bg_deg_v() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bg_deg_v", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bg_deg_v_btn() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bg_deg_v_btn", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bg_menu_bot() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bg_menu_bot", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bg_menu_top() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bg_menu_top", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BM_B1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BM_B1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BM_O1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BM_O1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BM_R1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BM_R1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BM_V1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BM_V1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cal_picto() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cal_picto", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property check2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("check2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property de_a() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("de_a", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property de_i() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("de_i", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property es_a() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("es_a", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property es_i() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("es_i", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property f_g_return() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("f_g_return", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fd_accordeon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fd_accordeon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fd_b() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fd_b", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fd_block_acc() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fd_block_acc", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fd_cal() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fd_cal", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fd_conso_moy() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fd_conso_moy", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fd_conso_tot() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fd_conso_tot", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fd_oj() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fd_oj", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fd_onglet() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fd_onglet", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fd_onglet_1024() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fd_onglet_1024", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FD_Pop_up() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FD_Pop_up", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fd_rg() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fd_rg", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fd_title_png() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fd_title_png", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fd_titre_w() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fd_titre_w", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fd_vague_bleue() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fd_vague_bleue", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fleche_thishour() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fleche_thishour", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FlecheBas() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FlecheBas", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FlecheHaut() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FlecheHaut", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fr_a() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fr_a", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fr_i() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fr_i", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gear_refresh() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gear_refresh", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gz_off() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gz_off", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gz_on() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gz_on", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property howtoappradio() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("howtoappradio", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property img_howto_cal_cd() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("img_howto_cal_cd", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property img_howto_cal_cg() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("img_howto_cal_cg", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property infosor() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("infosor", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property it_a() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("it_a", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property it_i() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("it_i", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property l_spin_dot() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("l_spin_dot", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property link_01_01() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("link_01_01", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property link_02_01() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("link_02_01", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property link_03_01() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("link_03_01", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property link_04_01() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("link_04_01", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property link_05_01() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("link_05_01", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property link_06_01() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("link_06_01", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property link_07_01() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("link_07_01", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property link_08_01() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("link_08_01", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property live_01_01() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("live_01_01", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property live_02_01() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("live_02_01", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property live_03_01() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("live_03_01", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property live_04_01() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("live_04_01", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property live_05_01() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("live_05_01", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property live_06_01() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("live_06_01", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property live_07_01() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("live_07_01", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property live_08_01() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("live_08_01", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logo_gz() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logo_gz", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Logo_GZ_filigrane() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Logo_GZ_filigrane", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logo_mgz() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logo_mgz", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property M_boitier_maitre() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("M_boitier_maitre", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property m_din() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("m_din", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property m_din25a() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("m_din25a", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property m_encastrable() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("m_encastrable", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property m_multiprise() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("m_multiprise", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property m_oeme() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("m_oeme", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property m_oemm() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("m_oemm", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property m_pm() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("m_pm", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property m_powerdin() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("m_powerdin", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property m_slim() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("m_slim", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property M_UKN_40() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("M_UKN_40", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property m_unk() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("m_unk", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property m_vis() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("m_vis", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mgzplus() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mgzplus", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mgzplus_i() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mgzplus_i", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property onglet2_h() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("onglet2_h", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property onglet2_i() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("onglet2_i", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property onglet_h() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("onglet_h", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property onglet_i() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("onglet_i", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_aduser_idle() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_aduser_idle", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_alrt_r() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_alrt_r", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_amelio() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_amelio", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_appair_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_appair_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_atn_v() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_atn_v", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_auc() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_auc", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_7prec() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_7prec", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_7suiv() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_7suiv", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b__sync() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b__sync", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_acquit_conso() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_acquit_conso", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_ajout_all() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_ajout_all", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_cal_dup() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_cal_dup", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_cal_exp() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_cal_exp", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_cal_imp() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_cal_imp", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_cal_moins() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_cal_moins", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_cal_plus() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_cal_plus", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_conso_direct() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_conso_direct", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_csv_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_csv_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_csv_7() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_csv_7", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_d_ac_cal() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_d_ac_cal", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_d_cal() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_d_cal", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_d_s() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_d_s", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_dc() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_dc", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_dl_conso() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_dl_conso", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_drag() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_drag", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_drag_g() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_drag_g", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_export_res() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_export_res", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_f_cal() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_f_cal", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_grp_cal_moins() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_grp_cal_moins", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_grp_cal_plus() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_grp_cal_plus", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_link_cal() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_link_cal", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_menu() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_menu", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_param() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_param", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_rename() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_rename", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_sem_ac() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_sem_ac", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_statut() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_statut", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_supr_grp() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_supr_grp", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_supr_module() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_supr_module", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_supr_res() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_supr_res", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_sync_cabl_usb() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_sync_cabl_usb", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_sync_usb() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_sync_usb", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_usb_exp() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_usb_exp", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_usb_imp() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_usb_imp", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_b_user() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_b_user", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_big_base() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_big_base", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_big_compare() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_big_compare", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_big_info() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_big_info", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_big_site() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_big_site", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_bloc_edit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_bloc_edit", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_bloc_edit_l() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_bloc_edit_l", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_bloc_edit_m() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_bloc_edit_m", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_bloc_edit_m1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_bloc_edit_m1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_bloc_edit_m2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_bloc_edit_m2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_bloc_edit_s() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_bloc_edit_s", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_bm_cal() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_bm_cal", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_bm_cons() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_bm_cons", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_bm_f() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_bm_f", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_bm_l() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_bm_l", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_bm_s() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_bm_s", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_bug() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_bug", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_cal_ajout() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_cal_ajout", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_cal_o() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_cal_o", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_cal_r() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_cal_r", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_cal_v() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_cal_v", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_cat_all_select() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_cat_all_select", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_cat_deselect() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_cat_deselect", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_cat_select() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_cat_select", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_catall_deselect() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_catall_deselect", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_chuser_idle() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_chuser_idle", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_comp() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_comp", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_cons_o() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_cons_o", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_cons_r() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_cons_r", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_cons_v() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_cons_v", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_deny() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_deny", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_deployer() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_deployer", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_dl_conso() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_dl_conso", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_esclave_ajout_50x50() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_esclave_ajout_50x50", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_fleche_accordeon_b_g() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_fleche_accordeon_b_g", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_fleche_accordeon_b_w() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_fleche_accordeon_b_w", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_fleche_accordeon_d_b() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_fleche_accordeon_d_b", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_fleche_accordeon_t_g() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_fleche_accordeon_t_g", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_fleche_accordeon_t_w() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_fleche_accordeon_t_w", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_groupe_g() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_groupe_g", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_grpcal_ajout() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_grpcal_ajout", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_info() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_info", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_infos_o() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_infos_o", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_infos_v() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_infos_v", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_loc_edit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_loc_edit", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_loupe_1616() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_loupe_1616", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_maitre_ajout_50x50() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_maitre_ajout_50x50", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_module_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_module_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_module_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_module_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_moins() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_moins", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_moins_rouge() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_moins_rouge", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_n_achetez() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_n_achetez", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_n_decouvrez() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_n_decouvrez", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_n_installez() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_n_installez", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_n_reparez() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_n_reparez", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_n_utilisez() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_n_utilisez", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_n_version() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_n_version", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_no_calendar() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_no_calendar", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_no_calendar_sync() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_no_calendar_sync", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_oeil() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_oeil", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_param_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_param_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_plus() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_plus", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_plus_vert() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_plus_vert", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_pwdch_idle() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_pwdch_idle", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_QS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_QS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_refresh() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_refresh", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_relais() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_relais", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_replier() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_replier", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_res_o() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_res_o", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_res_r() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_res_r", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_res_v() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_res_v", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_reseau_ajout_50x50() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_reseau_ajout_50x50", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_reseau_g() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_reseau_g", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_statut_1616() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_statut_1616", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_supr_loc() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_supr_loc", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_sync_nec() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_sync_nec", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_valid() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_valid", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property panel_comparateur() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("panel_comparateur", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property panel_produit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("panel_produit", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property s_off() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("s_off", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property s_on() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("s_on", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property s_r_o() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("s_r_o", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property s_r_off() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("s_r_off", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Search_Wave1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Search_Wave1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Search_Wave2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Search_Wave2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sep() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sep", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sep_deg_tv() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sep_deg_tv", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sep_menu() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sep_menu", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sep_r() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sep_r", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Symbol_USB() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Symbol_USB", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property top_save() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("top_save", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property top_save_h() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("top_save_h", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property transfert_reseau() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("transfert_reseau", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property uk_a() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("uk_a", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property uk_i() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("uk_i", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property warning() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("warning", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property x_close() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("x_close", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
