namespace Miteza
{
    partial class MainForm
    {
        /// <summary>
        /// Erforderliche Designervariable.
        /// </summary>
        private System.ComponentModel.IContainer components;

        /// <summary>
        /// Verwendete Ressourcen bereinigen.
        /// </summary>
        /// <param name="disposing">True, wenn verwaltete Ressourcen gelöscht werden sollen; andernfalls False.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Vom Windows Form-Designer generierter Code

        /// <summary>
        /// Erforderliche Methode für die Designerunterstützung.
        /// Der Inhalt der Methode darf nicht mit dem Code-Editor geändert werden.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(MainForm));
            this.panel_main_tasten = new System.Windows.Forms.Panel();
            this.gradientFilledButton_messwerte = new Miteza.GradientFilledButton();
            this.gradientFilledButton_back = new Miteza.GradientFilledButton();
            this.gradientFilledButton_info = new Miteza.GradientFilledButton();
            this.gradientFilledButton_setup = new Miteza.GradientFilledButton();
            this.timer_date_time = new System.Windows.Forms.Timer();
            this.label_time = new System.Windows.Forms.Label();
            this.label_date = new System.Windows.Forms.Label();
            this.panel_man_test = new System.Windows.Forms.Panel();
            this.gradientFilledButton_riso3 = new Miteza.GradientFilledButton();
            this.transparentLabel_riso3 = new Miteza.TransparentLabel();
            this.gradientFilledButton_riso2 = new Miteza.GradientFilledButton();
            this.transparentLabel_riso2 = new Miteza.TransparentLabel();
            this.gradientFilledButton_pabl = new Miteza.GradientFilledButton();
            this.transparentLabel_pabl = new Miteza.TransparentLabel();
            this.transparentLabel_rpe = new Miteza.TransparentLabel();
            this.transparentLabel_ipe = new Miteza.TransparentLabel();
            this.gradientFilledButton_rpe = new Miteza.GradientFilledButton();
            this.gradientFilledButton_ipe = new Miteza.GradientFilledButton();
            this.gradientFilledButton_riso1 = new Miteza.GradientFilledButton();
            this.gradientFilledButton_iabl = new Miteza.GradientFilledButton();
            this.gradientFilledButton_iber = new Miteza.GradientFilledButton();
            this.gradientFilledButton_funkt = new Miteza.GradientFilledButton();
            this.gradientFilledButton_pelv = new Miteza.GradientFilledButton();
            this.transparentLabel_kabel = new Miteza.TransparentLabel();
            this.gradientFilledButton_kabel = new Miteza.GradientFilledButton();
            this.transparentLabel_pelv = new Miteza.TransparentLabel();
            this.transparentLabel_riso1 = new Miteza.TransparentLabel();
            this.transparentLabel_funkt = new Miteza.TransparentLabel();
            this.transparentLabel_iabl = new Miteza.TransparentLabel();
            this.transparentLabel_iber = new Miteza.TransparentLabel();
            this.main_panel = new System.Windows.Forms.Panel();
            this.gradientFilledButton_vde_751 = new Miteza.GradientFilledButton();
            this.gradientFilledButton_auto = new Miteza.GradientFilledButton();
            this.gradientFilledButton_vde_701_702 = new Miteza.GradientFilledButton();
            this.sk_panel = new System.Windows.Forms.Panel();
            this.gradientFilledButton_sk2 = new Miteza.GradientFilledButton();
            this.gradientFilledButton_sk3 = new Miteza.GradientFilledButton();
            this.gradientFilledButton_sk1 = new Miteza.GradientFilledButton();
            this.imageList_hilfe_Telveren = new System.Windows.Forms.ImageList();
            this.imageList_hilfe_HT = new System.Windows.Forms.ImageList();
            this.imageList_info_Telveren = new System.Windows.Forms.ImageList();
            this.imageList_info_HT = new System.Windows.Forms.ImageList();
            this.timer1 = new System.Windows.Forms.Timer();
            this.panel_main_tasten.SuspendLayout();
            this.panel_man_test.SuspendLayout();
            this.main_panel.SuspendLayout();
            this.sk_panel.SuspendLayout();
            this.SuspendLayout();
            // 
            // panel_main_tasten
            // 
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_messwerte);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_back);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_info);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_setup);
            resources.ApplyResources(this.panel_main_tasten, "panel_main_tasten");
            this.panel_main_tasten.Name = "panel_main_tasten";
            // 
            // gradientFilledButton_messwerte
            // 
            this.gradientFilledButton_messwerte.EndColor = System.Drawing.Color.Green;
            resources.ApplyResources(this.gradientFilledButton_messwerte, "gradientFilledButton_messwerte");
            this.gradientFilledButton_messwerte.Name = "gradientFilledButton_messwerte";
            this.gradientFilledButton_messwerte.StartColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.gradientFilledButton_messwerte.Click += new System.EventHandler(this.button_messwerte_Click);
            // 
            // gradientFilledButton_back
            // 
            this.gradientFilledButton_back.EndColor = System.Drawing.Color.Green;
            resources.ApplyResources(this.gradientFilledButton_back, "gradientFilledButton_back");
            this.gradientFilledButton_back.Name = "gradientFilledButton_back";
            this.gradientFilledButton_back.StartColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.gradientFilledButton_back.Click += new System.EventHandler(this.button_back_Click);
            // 
            // gradientFilledButton_info
            // 
            this.gradientFilledButton_info.EndColor = System.Drawing.Color.Blue;
            resources.ApplyResources(this.gradientFilledButton_info, "gradientFilledButton_info");
            this.gradientFilledButton_info.Name = "gradientFilledButton_info";
            this.gradientFilledButton_info.StartColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(192)))), ((int)(((byte)(255)))));
            this.gradientFilledButton_info.Click += new System.EventHandler(this.button_info_Click);
            // 
            // gradientFilledButton_setup
            // 
            this.gradientFilledButton_setup.EndColor = System.Drawing.Color.Green;
            resources.ApplyResources(this.gradientFilledButton_setup, "gradientFilledButton_setup");
            this.gradientFilledButton_setup.Name = "gradientFilledButton_setup";
            this.gradientFilledButton_setup.StartColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.gradientFilledButton_setup.Click += new System.EventHandler(this.button_setup_Click);
            // 
            // timer_date_time
            // 
            this.timer_date_time.Interval = 1000;
            this.timer_date_time.Tick += new System.EventHandler(this.timer_date_time_Tick);
            // 
            // label_time
            // 
            this.label_time.BackColor = System.Drawing.Color.Gainsboro;
            resources.ApplyResources(this.label_time, "label_time");
            this.label_time.Name = "label_time";
            // 
            // label_date
            // 
            this.label_date.BackColor = System.Drawing.Color.Gainsboro;
            resources.ApplyResources(this.label_date, "label_date");
            this.label_date.Name = "label_date";
            // 
            // panel_man_test
            // 
            this.panel_man_test.BackColor = System.Drawing.Color.Gainsboro;
            this.panel_man_test.Controls.Add(this.gradientFilledButton_riso3);
            this.panel_man_test.Controls.Add(this.transparentLabel_riso3);
            this.panel_man_test.Controls.Add(this.gradientFilledButton_riso2);
            this.panel_man_test.Controls.Add(this.transparentLabel_riso2);
            this.panel_man_test.Controls.Add(this.gradientFilledButton_pabl);
            this.panel_man_test.Controls.Add(this.transparentLabel_pabl);
            this.panel_man_test.Controls.Add(this.transparentLabel_rpe);
            this.panel_man_test.Controls.Add(this.transparentLabel_ipe);
            this.panel_man_test.Controls.Add(this.gradientFilledButton_rpe);
            this.panel_man_test.Controls.Add(this.gradientFilledButton_ipe);
            this.panel_man_test.Controls.Add(this.gradientFilledButton_riso1);
            this.panel_man_test.Controls.Add(this.gradientFilledButton_iabl);
            this.panel_man_test.Controls.Add(this.gradientFilledButton_iber);
            this.panel_man_test.Controls.Add(this.gradientFilledButton_funkt);
            this.panel_man_test.Controls.Add(this.gradientFilledButton_pelv);
            this.panel_man_test.Controls.Add(this.transparentLabel_kabel);
            this.panel_man_test.Controls.Add(this.gradientFilledButton_kabel);
            this.panel_man_test.Controls.Add(this.transparentLabel_pelv);
            this.panel_man_test.Controls.Add(this.transparentLabel_riso1);
            this.panel_man_test.Controls.Add(this.transparentLabel_funkt);
            this.panel_man_test.Controls.Add(this.transparentLabel_iabl);
            this.panel_man_test.Controls.Add(this.transparentLabel_iber);
            resources.ApplyResources(this.panel_man_test, "panel_man_test");
            this.panel_man_test.Name = "panel_man_test";
            // 
            // gradientFilledButton_riso3
            // 
            this.gradientFilledButton_riso3.EndColor = System.Drawing.Color.DimGray;
            resources.ApplyResources(this.gradientFilledButton_riso3, "gradientFilledButton_riso3");
            this.gradientFilledButton_riso3.Name = "gradientFilledButton_riso3";
            this.gradientFilledButton_riso3.StartColor = System.Drawing.Color.White;
            this.gradientFilledButton_riso3.Click += new System.EventHandler(this.button_riso3_Click);
            // 
            // transparentLabel_riso3
            // 
            this.transparentLabel_riso3.BackColor = System.Drawing.Color.White;
            resources.ApplyResources(this.transparentLabel_riso3, "transparentLabel_riso3");
            this.transparentLabel_riso3.Name = "transparentLabel_riso3";
            this.transparentLabel_riso3.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // gradientFilledButton_riso2
            // 
            this.gradientFilledButton_riso2.EndColor = System.Drawing.Color.DimGray;
            resources.ApplyResources(this.gradientFilledButton_riso2, "gradientFilledButton_riso2");
            this.gradientFilledButton_riso2.Name = "gradientFilledButton_riso2";
            this.gradientFilledButton_riso2.StartColor = System.Drawing.Color.White;
            this.gradientFilledButton_riso2.Click += new System.EventHandler(this.button_riso2_Click);
            // 
            // transparentLabel_riso2
            // 
            this.transparentLabel_riso2.BackColor = System.Drawing.Color.White;
            resources.ApplyResources(this.transparentLabel_riso2, "transparentLabel_riso2");
            this.transparentLabel_riso2.Name = "transparentLabel_riso2";
            this.transparentLabel_riso2.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // gradientFilledButton_pabl
            // 
            this.gradientFilledButton_pabl.EndColor = System.Drawing.Color.DimGray;
            resources.ApplyResources(this.gradientFilledButton_pabl, "gradientFilledButton_pabl");
            this.gradientFilledButton_pabl.Name = "gradientFilledButton_pabl";
            this.gradientFilledButton_pabl.StartColor = System.Drawing.Color.White;
            this.gradientFilledButton_pabl.Click += new System.EventHandler(this.button_pabl_Click);
            // 
            // transparentLabel_pabl
            // 
            this.transparentLabel_pabl.BackColor = System.Drawing.Color.White;
            resources.ApplyResources(this.transparentLabel_pabl, "transparentLabel_pabl");
            this.transparentLabel_pabl.Name = "transparentLabel_pabl";
            this.transparentLabel_pabl.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // transparentLabel_rpe
            // 
            this.transparentLabel_rpe.BackColor = System.Drawing.Color.White;
            resources.ApplyResources(this.transparentLabel_rpe, "transparentLabel_rpe");
            this.transparentLabel_rpe.Name = "transparentLabel_rpe";
            this.transparentLabel_rpe.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // transparentLabel_ipe
            // 
            this.transparentLabel_ipe.BackColor = System.Drawing.Color.White;
            resources.ApplyResources(this.transparentLabel_ipe, "transparentLabel_ipe");
            this.transparentLabel_ipe.Name = "transparentLabel_ipe";
            this.transparentLabel_ipe.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // gradientFilledButton_rpe
            // 
            this.gradientFilledButton_rpe.EndColor = System.Drawing.Color.DimGray;
            resources.ApplyResources(this.gradientFilledButton_rpe, "gradientFilledButton_rpe");
            this.gradientFilledButton_rpe.Name = "gradientFilledButton_rpe";
            this.gradientFilledButton_rpe.StartColor = System.Drawing.Color.White;
            this.gradientFilledButton_rpe.Click += new System.EventHandler(this.button_rsl_Click);
            // 
            // gradientFilledButton_ipe
            // 
            this.gradientFilledButton_ipe.EndColor = System.Drawing.Color.DimGray;
            resources.ApplyResources(this.gradientFilledButton_ipe, "gradientFilledButton_ipe");
            this.gradientFilledButton_ipe.Name = "gradientFilledButton_ipe";
            this.gradientFilledButton_ipe.StartColor = System.Drawing.Color.White;
            this.gradientFilledButton_ipe.Click += new System.EventHandler(this.gradientFilledButton_ipe_Click);
            // 
            // gradientFilledButton_riso1
            // 
            this.gradientFilledButton_riso1.EndColor = System.Drawing.Color.DimGray;
            resources.ApplyResources(this.gradientFilledButton_riso1, "gradientFilledButton_riso1");
            this.gradientFilledButton_riso1.Name = "gradientFilledButton_riso1";
            this.gradientFilledButton_riso1.StartColor = System.Drawing.Color.White;
            this.gradientFilledButton_riso1.Click += new System.EventHandler(this.button_riso1_Click);
            // 
            // gradientFilledButton_iabl
            // 
            this.gradientFilledButton_iabl.EndColor = System.Drawing.Color.DimGray;
            resources.ApplyResources(this.gradientFilledButton_iabl, "gradientFilledButton_iabl");
            this.gradientFilledButton_iabl.Name = "gradientFilledButton_iabl";
            this.gradientFilledButton_iabl.StartColor = System.Drawing.Color.White;
            this.gradientFilledButton_iabl.Click += new System.EventHandler(this.button_iabl_Click);
            // 
            // gradientFilledButton_iber
            // 
            this.gradientFilledButton_iber.EndColor = System.Drawing.Color.DimGray;
            resources.ApplyResources(this.gradientFilledButton_iber, "gradientFilledButton_iber");
            this.gradientFilledButton_iber.Name = "gradientFilledButton_iber";
            this.gradientFilledButton_iber.StartColor = System.Drawing.Color.White;
            this.gradientFilledButton_iber.Click += new System.EventHandler(this.button_ib_Click);
            // 
            // gradientFilledButton_funkt
            // 
            this.gradientFilledButton_funkt.EndColor = System.Drawing.Color.DimGray;
            resources.ApplyResources(this.gradientFilledButton_funkt, "gradientFilledButton_funkt");
            this.gradientFilledButton_funkt.Name = "gradientFilledButton_funkt";
            this.gradientFilledButton_funkt.StartColor = System.Drawing.Color.White;
            this.gradientFilledButton_funkt.Click += new System.EventHandler(this.button_funkt_Click);
            // 
            // gradientFilledButton_pelv
            // 
            this.gradientFilledButton_pelv.EndColor = System.Drawing.Color.DimGray;
            resources.ApplyResources(this.gradientFilledButton_pelv, "gradientFilledButton_pelv");
            this.gradientFilledButton_pelv.Name = "gradientFilledButton_pelv";
            this.gradientFilledButton_pelv.StartColor = System.Drawing.Color.White;
            this.gradientFilledButton_pelv.Click += new System.EventHandler(this.button_pelv_Click);
            // 
            // transparentLabel_kabel
            // 
            this.transparentLabel_kabel.BackColor = System.Drawing.Color.White;
            resources.ApplyResources(this.transparentLabel_kabel, "transparentLabel_kabel");
            this.transparentLabel_kabel.Name = "transparentLabel_kabel";
            this.transparentLabel_kabel.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // gradientFilledButton_kabel
            // 
            this.gradientFilledButton_kabel.EndColor = System.Drawing.Color.DimGray;
            resources.ApplyResources(this.gradientFilledButton_kabel, "gradientFilledButton_kabel");
            this.gradientFilledButton_kabel.Name = "gradientFilledButton_kabel";
            this.gradientFilledButton_kabel.StartColor = System.Drawing.Color.White;
            this.gradientFilledButton_kabel.Click += new System.EventHandler(this.button_kabel_Click);
            // 
            // transparentLabel_pelv
            // 
            this.transparentLabel_pelv.BackColor = System.Drawing.Color.White;
            resources.ApplyResources(this.transparentLabel_pelv, "transparentLabel_pelv");
            this.transparentLabel_pelv.Name = "transparentLabel_pelv";
            this.transparentLabel_pelv.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // transparentLabel_riso1
            // 
            this.transparentLabel_riso1.BackColor = System.Drawing.Color.White;
            resources.ApplyResources(this.transparentLabel_riso1, "transparentLabel_riso1");
            this.transparentLabel_riso1.Name = "transparentLabel_riso1";
            this.transparentLabel_riso1.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // transparentLabel_funkt
            // 
            this.transparentLabel_funkt.BackColor = System.Drawing.Color.White;
            resources.ApplyResources(this.transparentLabel_funkt, "transparentLabel_funkt");
            this.transparentLabel_funkt.Name = "transparentLabel_funkt";
            this.transparentLabel_funkt.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // transparentLabel_iabl
            // 
            this.transparentLabel_iabl.BackColor = System.Drawing.Color.White;
            resources.ApplyResources(this.transparentLabel_iabl, "transparentLabel_iabl");
            this.transparentLabel_iabl.Name = "transparentLabel_iabl";
            this.transparentLabel_iabl.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // transparentLabel_iber
            // 
            this.transparentLabel_iber.BackColor = System.Drawing.Color.White;
            resources.ApplyResources(this.transparentLabel_iber, "transparentLabel_iber");
            this.transparentLabel_iber.Name = "transparentLabel_iber";
            this.transparentLabel_iber.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // main_panel
            // 
            this.main_panel.BackColor = System.Drawing.Color.Gainsboro;
            this.main_panel.Controls.Add(this.gradientFilledButton_vde_751);
            this.main_panel.Controls.Add(this.gradientFilledButton_auto);
            this.main_panel.Controls.Add(this.gradientFilledButton_vde_701_702);
            resources.ApplyResources(this.main_panel, "main_panel");
            this.main_panel.Name = "main_panel";
            // 
            // gradientFilledButton_vde_751
            // 
            this.gradientFilledButton_vde_751.EndColor = System.Drawing.Color.DimGray;
            resources.ApplyResources(this.gradientFilledButton_vde_751, "gradientFilledButton_vde_751");
            this.gradientFilledButton_vde_751.Name = "gradientFilledButton_vde_751";
            this.gradientFilledButton_vde_751.StartColor = System.Drawing.Color.White;
            this.gradientFilledButton_vde_751.StartOffset = 0;
            this.gradientFilledButton_vde_751.Click += new System.EventHandler(this.button_vde_751_Click);
            // 
            // gradientFilledButton_auto
            // 
            this.gradientFilledButton_auto.EndColor = System.Drawing.Color.DimGray;
            resources.ApplyResources(this.gradientFilledButton_auto, "gradientFilledButton_auto");
            this.gradientFilledButton_auto.Name = "gradientFilledButton_auto";
            this.gradientFilledButton_auto.StartColor = System.Drawing.Color.White;
            this.gradientFilledButton_auto.Click += new System.EventHandler(this.button_auto_Click);
            // 
            // gradientFilledButton_vde_701_702
            // 
            this.gradientFilledButton_vde_701_702.EndColor = System.Drawing.Color.DimGray;
            resources.ApplyResources(this.gradientFilledButton_vde_701_702, "gradientFilledButton_vde_701_702");
            this.gradientFilledButton_vde_701_702.Name = "gradientFilledButton_vde_701_702";
            this.gradientFilledButton_vde_701_702.StartColor = System.Drawing.Color.White;
            this.gradientFilledButton_vde_701_702.Click += new System.EventHandler(this.button_vde_701_702_Click);
            // 
            // sk_panel
            // 
            this.sk_panel.BackColor = System.Drawing.Color.Gainsboro;
            this.sk_panel.Controls.Add(this.gradientFilledButton_sk2);
            this.sk_panel.Controls.Add(this.gradientFilledButton_sk3);
            this.sk_panel.Controls.Add(this.gradientFilledButton_sk1);
            resources.ApplyResources(this.sk_panel, "sk_panel");
            this.sk_panel.Name = "sk_panel";
            // 
            // gradientFilledButton_sk2
            // 
            this.gradientFilledButton_sk2.EndColor = System.Drawing.Color.DimGray;
            resources.ApplyResources(this.gradientFilledButton_sk2, "gradientFilledButton_sk2");
            this.gradientFilledButton_sk2.Name = "gradientFilledButton_sk2";
            this.gradientFilledButton_sk2.StartColor = System.Drawing.Color.White;
            this.gradientFilledButton_sk2.Click += new System.EventHandler(this.gradientFilledButton_sk2_Click);
            // 
            // gradientFilledButton_sk3
            // 
            this.gradientFilledButton_sk3.EndColor = System.Drawing.Color.DimGray;
            resources.ApplyResources(this.gradientFilledButton_sk3, "gradientFilledButton_sk3");
            this.gradientFilledButton_sk3.Name = "gradientFilledButton_sk3";
            this.gradientFilledButton_sk3.StartColor = System.Drawing.Color.White;
            this.gradientFilledButton_sk3.Click += new System.EventHandler(this.gradientFilledButton_sk3_Click);
            // 
            // gradientFilledButton_sk1
            // 
            this.gradientFilledButton_sk1.EndColor = System.Drawing.Color.DimGray;
            resources.ApplyResources(this.gradientFilledButton_sk1, "gradientFilledButton_sk1");
            this.gradientFilledButton_sk1.Name = "gradientFilledButton_sk1";
            this.gradientFilledButton_sk1.StartColor = System.Drawing.Color.White;
            this.gradientFilledButton_sk1.Click += new System.EventHandler(this.gradientFilledButton_sk1_Click);
            // 
            // imageList_hilfe_Telveren
            // 
            resources.ApplyResources(this.imageList_hilfe_Telveren, "imageList_hilfe_Telveren");
            this.imageList_hilfe_Telveren.Images.Clear();
            this.imageList_hilfe_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource"))));
            this.imageList_hilfe_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource1"))));
            this.imageList_hilfe_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource2"))));
            this.imageList_hilfe_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource3"))));
            this.imageList_hilfe_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource4"))));
            this.imageList_hilfe_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource5"))));
            this.imageList_hilfe_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource6"))));
            this.imageList_hilfe_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource7"))));
            this.imageList_hilfe_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource8"))));
            this.imageList_hilfe_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource9"))));
            this.imageList_hilfe_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource10"))));
            this.imageList_hilfe_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource11"))));
            this.imageList_hilfe_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource12"))));
            this.imageList_hilfe_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource13"))));
            this.imageList_hilfe_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource14"))));
            this.imageList_hilfe_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource15"))));
            this.imageList_hilfe_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource16"))));
            this.imageList_hilfe_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource17"))));
            this.imageList_hilfe_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource18"))));
            this.imageList_hilfe_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource19"))));
            // 
            // imageList_hilfe_HT
            // 
            resources.ApplyResources(this.imageList_hilfe_HT, "imageList_hilfe_HT");
            this.imageList_hilfe_HT.Images.Clear();
            this.imageList_hilfe_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource20"))));
            this.imageList_hilfe_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource21"))));
            this.imageList_hilfe_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource22"))));
            this.imageList_hilfe_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource23"))));
            this.imageList_hilfe_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource24"))));
            this.imageList_hilfe_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource25"))));
            this.imageList_hilfe_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource26"))));
            this.imageList_hilfe_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource27"))));
            this.imageList_hilfe_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource28"))));
            this.imageList_hilfe_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource29"))));
            this.imageList_hilfe_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource30"))));
            this.imageList_hilfe_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource31"))));
            this.imageList_hilfe_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource32"))));
            this.imageList_hilfe_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource33"))));
            this.imageList_hilfe_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource34"))));
            this.imageList_hilfe_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource35"))));
            this.imageList_hilfe_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource36"))));
            this.imageList_hilfe_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource37"))));
            this.imageList_hilfe_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource38"))));
            this.imageList_hilfe_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource39"))));
            // 
            // imageList_info_Telveren
            // 
            resources.ApplyResources(this.imageList_info_Telveren, "imageList_info_Telveren");
            this.imageList_info_Telveren.Images.Clear();
            this.imageList_info_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource40"))));
            this.imageList_info_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource41"))));
            this.imageList_info_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource42"))));
            this.imageList_info_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource43"))));
            this.imageList_info_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource44"))));
            this.imageList_info_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource45"))));
            this.imageList_info_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource46"))));
            this.imageList_info_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource47"))));
            this.imageList_info_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource48"))));
            this.imageList_info_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource49"))));
            this.imageList_info_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource50"))));
            this.imageList_info_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource51"))));
            this.imageList_info_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource52"))));
            this.imageList_info_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource53"))));
            this.imageList_info_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource54"))));
            this.imageList_info_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource55"))));
            this.imageList_info_Telveren.Images.Add(((System.Drawing.Image)(resources.GetObject("resource56"))));
            // 
            // imageList_info_HT
            // 
            resources.ApplyResources(this.imageList_info_HT, "imageList_info_HT");
            this.imageList_info_HT.Images.Clear();
            this.imageList_info_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource57"))));
            this.imageList_info_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource58"))));
            this.imageList_info_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource59"))));
            this.imageList_info_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource60"))));
            this.imageList_info_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource61"))));
            this.imageList_info_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource62"))));
            this.imageList_info_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource63"))));
            this.imageList_info_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource64"))));
            this.imageList_info_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource65"))));
            this.imageList_info_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource66"))));
            this.imageList_info_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource67"))));
            this.imageList_info_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource68"))));
            this.imageList_info_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource69"))));
            this.imageList_info_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource70"))));
            this.imageList_info_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource71"))));
            this.imageList_info_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource72"))));
            this.imageList_info_HT.Images.Add(((System.Drawing.Image)(resources.GetObject("resource73"))));
            // 
            // timer1
            // 
            this.timer1.Interval = 120000;
            this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
            // 
            // MainForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.BackColor = System.Drawing.Color.Gainsboro;
            resources.ApplyResources(this, "$this");
            this.ControlBox = false;
            this.Controls.Add(this.sk_panel);
            this.Controls.Add(this.main_panel);
            this.Controls.Add(this.panel_man_test);
            this.Controls.Add(this.panel_main_tasten);
            this.Controls.Add(this.label_date);
            this.Controls.Add(this.label_time);
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "MainForm";
            this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
            this.Deactivate += new System.EventHandler(this.MainForm_Deactivate);
            this.Load += new System.EventHandler(this.MainForm_Load);
            this.Activated += new System.EventHandler(this.MainForm_Activated);
            this.Closing += new System.ComponentModel.CancelEventHandler(this.MainForm_Closing);
            this.panel_main_tasten.ResumeLayout(false);
            this.panel_man_test.ResumeLayout(false);
            this.main_panel.ResumeLayout(false);
            this.sk_panel.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.Panel panel_main_tasten;
        private GradientFilledButton gradientFilledButton_rpe;
        private GradientFilledButton gradientFilledButton_riso1;
        private GradientFilledButton gradientFilledButton_iabl;
        private GradientFilledButton gradientFilledButton_iber;
        private GradientFilledButton gradientFilledButton_funkt;
        private GradientFilledButton gradientFilledButton_pelv;
        private GradientFilledButton gradientFilledButton_kabel;
        private GradientFilledButton gradientFilledButton_setup;
        private GradientFilledButton gradientFilledButton_auto;
        private GradientFilledButton gradientFilledButton_info;
        private TransparentLabel transparentLabel_rpe;
        private TransparentLabel transparentLabel_riso1;
        private TransparentLabel transparentLabel_iabl;
        private TransparentLabel transparentLabel_iber;
        private TransparentLabel transparentLabel_funkt;
        private TransparentLabel transparentLabel_pelv;
        private TransparentLabel transparentLabel_kabel;
        private System.Windows.Forms.Timer timer_date_time;
        private System.Windows.Forms.Label label_time;
        private System.Windows.Forms.Label label_date;
        private TransparentLabel transparentLabel_ipe;
        private GradientFilledButton gradientFilledButton_ipe;
        private System.Windows.Forms.Panel panel_man_test;
        private System.Windows.Forms.Panel main_panel;
        private GradientFilledButton gradientFilledButton_vde_701_702;
        private GradientFilledButton gradientFilledButton_vde_751;
        private GradientFilledButton gradientFilledButton_back;
        private GradientFilledButton gradientFilledButton_pabl;
        private TransparentLabel transparentLabel_pabl;
        private GradientFilledButton gradientFilledButton_messwerte;
        private GradientFilledButton gradientFilledButton_riso2;
        private TransparentLabel transparentLabel_riso2;
        private GradientFilledButton gradientFilledButton_riso3;
        private TransparentLabel transparentLabel_riso3;
        private System.Windows.Forms.Panel sk_panel;
        private GradientFilledButton gradientFilledButton_sk2;
        private GradientFilledButton gradientFilledButton_sk3;
        private GradientFilledButton gradientFilledButton_sk1;
        public System.Windows.Forms.ImageList imageList_hilfe_Telveren;
        public System.Windows.Forms.ImageList imageList_hilfe_HT;
        public System.Windows.Forms.ImageList imageList_info_Telveren;
        public System.Windows.Forms.ImageList imageList_info_HT;
        private System.Windows.Forms.Timer timer1;
    }
}
