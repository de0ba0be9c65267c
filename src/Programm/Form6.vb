Namespace Programm
Partial Public Class Form6
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

    ''' <summary>
    ''' Creates every control, sets its position, size and text, and adds it to Controls, all
    ''' between SuspendLayout and ResumeLayout(False). The fields below stay Nothing until
    ''' InitializeComponent returns, so any code that reads them must run after construction.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Second text box at (688, 232), with red text and an empty starting value. It uses the same
    ''' font and width as TextBox1.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Labels 54, 53, 52, 51, 50, 47, 46, 35 and 25 carry the October text for years 2 to 10, at y
    ''' 344 to 536 in 24 px steps; Label14 is year 1.
    ''' </summary>
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    ''' <summary>
    ''' Phase box (x 568, under Label16's "Phase") for October year 10 at y 536. CheckBox46 is its
    ''' temperature partner at x 456.
    ''' </summary>
    Friend WithEvents CheckBox43 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox46 As System.Windows.Forms.CheckBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox35 to 37 are the phase boxes for October years 9, 8 and 7 (y 512, 488, 464).
    ''' CheckBox38 to 40 are the matching temperature boxes, so the numbers rise as the years fall.
    ''' </summary>
    Friend WithEvents CheckBox35 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox37 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox38 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox39 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox40 As System.Windows.Forms.CheckBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox27, 28 and 30 are the phase boxes for October years 6, 5 and 4. CheckBox31, 33 and
    ''' 34 are their temperature partners.
    ''' </summary>
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox33 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox34 As System.Windows.Forms.CheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    ''' <summary>
    ''' February year 10 at y 264: CheckBox29 is phase and CheckBox32 is temperature.
    ''' </summary>
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    ''' <summary>
    ''' February years 9, 8 and 7 (y 240, 216, 192): CheckBox21 to 23 are phase and CheckBox24 to 26
    ''' are temperature.
    ''' </summary>
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' February years 6, 5 and 4 (y 168, 144, 120): CheckBox15 to 17 are phase and CheckBox18 to 20
    ''' are temperature.
    ''' </summary>
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox14 is the phase box for the collector-flow row at y 600. CheckBox13 to 11 cover
    ''' October years 3 to 1, and CheckBox10 to 8 cover February years 3 to 1.
    ''' </summary>
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Button1 and Button9 sit side by side at y 632. WithEvents lets Handles clauses bind their
    ''' Click events.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    ''' <summary>
    ''' CheckBox7 to 1 are the temperature partners of CheckBox14 to 8, in the same order and on the
    ''' same rows.
    ''' </summary>
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox41 (phase) and CheckBox42 (temperature) sit on Label10's row at y 640. They have
    ''' TabIndex 864 and 863, the highest on the form, so tabbing reaches them last even though they
    ''' are added to Controls first.
    ''' </summary>
    Friend WithEvents CheckBox41 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox42 As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label


    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.CheckBox43 = New System.Windows.Forms.CheckBox
        Me.CheckBox46 = New System.Windows.Forms.CheckBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.CheckBox35 = New System.Windows.Forms.CheckBox
        Me.CheckBox36 = New System.Windows.Forms.CheckBox
        Me.CheckBox37 = New System.Windows.Forms.CheckBox
        Me.CheckBox38 = New System.Windows.Forms.CheckBox
        Me.CheckBox39 = New System.Windows.Forms.CheckBox
        Me.CheckBox40 = New System.Windows.Forms.CheckBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.CheckBox27 = New System.Windows.Forms.CheckBox
        Me.CheckBox28 = New System.Windows.Forms.CheckBox
        Me.CheckBox30 = New System.Windows.Forms.CheckBox
        Me.CheckBox31 = New System.Windows.Forms.CheckBox
        Me.CheckBox33 = New System.Windows.Forms.CheckBox
        Me.CheckBox34 = New System.Windows.Forms.CheckBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.CheckBox29 = New System.Windows.Forms.CheckBox
        Me.CheckBox32 = New System.Windows.Forms.CheckBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.CheckBox24 = New System.Windows.Forms.CheckBox
        Me.CheckBox25 = New System.Windows.Forms.CheckBox
        Me.CheckBox26 = New System.Windows.Forms.CheckBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.CheckBox41 = New System.Windows.Forms.CheckBox
        Me.CheckBox42 = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.012987!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Red
        Me.TextBox2.Location = New System.Drawing.Point(688, 232)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(424, 24)
        Me.TextBox2.TabIndex = 861
        Me.TextBox2.Text = ""
        '
        'Label54
        '
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(184, 344)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(256, 24)
        Me.Label54.TabIndex = 860
        Me.Label54.Text = "Vorletzte Stunde des Oktobers"
        '
        'Label53
        '
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Location = New System.Drawing.Point(184, 368)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(256, 24)
        Me.Label53.TabIndex = 859
        Me.Label53.Text = "Vorletzte Stunde des Oktobers"
        '
        'Label52
        '
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(184, 392)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(256, 24)
        Me.Label52.TabIndex = 858
        Me.Label52.Text = "Vorletzte Stunde des Oktobers"
        '
        'Label51
        '
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(184, 416)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(256, 24)
        Me.Label51.TabIndex = 857
        Me.Label51.Text = "Vorletzte Stunde des Oktobers"
        '
        'Label50
        '
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(184, 440)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(256, 24)
        Me.Label50.TabIndex = 856
        Me.Label50.Text = "Vorletzte Stunde des Oktobers"
        '
        'Label47
        '
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(184, 464)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(256, 24)
        Me.Label47.TabIndex = 855
        Me.Label47.Text = "Vorletzte Stunde des Oktobers"
        '
        'Label46
        '
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(184, 488)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(256, 24)
        Me.Label46.TabIndex = 854
        Me.Label46.Text = "Vorletzte Stunde des Oktobers"
        '
        'Label35
        '
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(184, 512)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(256, 24)
        Me.Label35.TabIndex = 853
        Me.Label35.Text = "Vorletzte Stunde des Oktobers"
        '
        'Label25
        '
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(184, 536)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(256, 24)
        Me.Label25.TabIndex = 852
        Me.Label25.Text = "Vorletzte Stunde des Oktobers"
        '
        'Label45
        '
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(184, 240)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(248, 24)
        Me.Label45.TabIndex = 851
        Me.Label45.Text = "Vorletzte Stunde des Februars"
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(184, 264)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(248, 24)
        Me.Label6.TabIndex = 850
        Me.Label6.Text = "Vorletzte Stunde des Februars"
        '
        'Label44
        '
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(184, 72)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(248, 24)
        Me.Label44.TabIndex = 849
        Me.Label44.Text = "Vorletzte Stunde des Februars"
        '
        'CheckBox43
        '
        Me.CheckBox43.Location = New System.Drawing.Point(568, 536)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox43.TabIndex = 848
        '
        'CheckBox46
        '
        Me.CheckBox46.Location = New System.Drawing.Point(456, 536)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox46.TabIndex = 847
        '
        'Label48
        '
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(8, 536)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(158, 24)
        Me.Label48.TabIndex = 846
        Me.Label48.Text = "10. Simulationsjahr"
        '
        'CheckBox35
        '
        Me.CheckBox35.Location = New System.Drawing.Point(568, 512)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox35.TabIndex = 845
        '
        'CheckBox36
        '
        Me.CheckBox36.Location = New System.Drawing.Point(568, 488)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox36.TabIndex = 844
        '
        'CheckBox37
        '
        Me.CheckBox37.Location = New System.Drawing.Point(568, 464)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox37.TabIndex = 843
        '
        'CheckBox38
        '
        Me.CheckBox38.Location = New System.Drawing.Point(456, 512)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox38.TabIndex = 842
        '
        'CheckBox39
        '
        Me.CheckBox39.Location = New System.Drawing.Point(456, 488)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox39.TabIndex = 841
        '
        'CheckBox40
        '
        Me.CheckBox40.Location = New System.Drawing.Point(456, 464)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox40.TabIndex = 840
        '
        'Label40
        '
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(16, 512)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(158, 24)
        Me.Label40.TabIndex = 839
        Me.Label40.Text = "9. Simulationsjahr"
        '
        'Label41
        '
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(16, 488)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(158, 24)
        Me.Label41.TabIndex = 838
        Me.Label41.Text = "8. Simulationsjahr"
        '
        'Label42
        '
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(16, 464)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(158, 24)
        Me.Label42.TabIndex = 837
        Me.Label42.Text = "7. Simulationsjahr"
        '
        'CheckBox27
        '
        Me.CheckBox27.Location = New System.Drawing.Point(568, 440)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox27.TabIndex = 836
        '
        'CheckBox28
        '
        Me.CheckBox28.Location = New System.Drawing.Point(568, 416)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox28.TabIndex = 835
        '
        'CheckBox30
        '
        Me.CheckBox30.Location = New System.Drawing.Point(568, 392)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox30.TabIndex = 834
        '
        'CheckBox31
        '
        Me.CheckBox31.Location = New System.Drawing.Point(456, 440)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox31.TabIndex = 833
        '
        'CheckBox33
        '
        Me.CheckBox33.Location = New System.Drawing.Point(456, 416)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox33.TabIndex = 832
        '
        'CheckBox34
        '
        Me.CheckBox34.Location = New System.Drawing.Point(456, 392)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox34.TabIndex = 831
        '
        'Label32
        '
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(16, 440)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(158, 24)
        Me.Label32.TabIndex = 830
        Me.Label32.Text = "6. Simulationsjahr"
        '
        'Label33
        '
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(16, 416)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(158, 24)
        Me.Label33.TabIndex = 829
        Me.Label33.Text = "5. Simulationsjahr"
        '
        'Label36
        '
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(16, 392)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(158, 24)
        Me.Label36.TabIndex = 828
        Me.Label36.Text = "4. Simulationsjahr"
        '
        'CheckBox29
        '
        Me.CheckBox29.Location = New System.Drawing.Point(568, 264)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox29.TabIndex = 827
        '
        'CheckBox32
        '
        Me.CheckBox32.Location = New System.Drawing.Point(456, 264)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox32.TabIndex = 826
        '
        'Label34
        '
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(8, 264)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(158, 24)
        Me.Label34.TabIndex = 825
        Me.Label34.Text = "10. Simulationsjahr"
        '
        'CheckBox21
        '
        Me.CheckBox21.Location = New System.Drawing.Point(568, 240)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox21.TabIndex = 824
        '
        'CheckBox22
        '
        Me.CheckBox22.Location = New System.Drawing.Point(568, 216)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox22.TabIndex = 823
        '
        'CheckBox23
        '
        Me.CheckBox23.Location = New System.Drawing.Point(568, 192)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox23.TabIndex = 822
        '
        'CheckBox24
        '
        Me.CheckBox24.Location = New System.Drawing.Point(456, 240)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox24.TabIndex = 821
        '
        'CheckBox25
        '
        Me.CheckBox25.Location = New System.Drawing.Point(456, 216)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox25.TabIndex = 820
        '
        'CheckBox26
        '
        Me.CheckBox26.Location = New System.Drawing.Point(456, 192)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox26.TabIndex = 819
        '
        'Label24
        '
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(16, 240)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(158, 24)
        Me.Label24.TabIndex = 818
        Me.Label24.Text = "9. Simulationsjahr"
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(16, 216)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(158, 24)
        Me.Label26.TabIndex = 817
        Me.Label26.Text = "8. Simulationsjahr"
        '
        'Label27
        '
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(184, 216)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(248, 24)
        Me.Label27.TabIndex = 816
        Me.Label27.Text = "Vorletzte Stunde des Februars"
        '
        'Label28
        '
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(16, 192)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(158, 24)
        Me.Label28.TabIndex = 815
        Me.Label28.Text = "7. Simulationsjahr"
        '
        'Label29
        '
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(184, 192)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(248, 24)
        Me.Label29.TabIndex = 814
        Me.Label29.Text = "Vorletzte Stunde des Februars"
        '
        'CheckBox15
        '
        Me.CheckBox15.Location = New System.Drawing.Point(568, 168)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox15.TabIndex = 813
        '
        'CheckBox16
        '
        Me.CheckBox16.Location = New System.Drawing.Point(568, 144)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox16.TabIndex = 812
        '
        'CheckBox17
        '
        Me.CheckBox17.Location = New System.Drawing.Point(568, 120)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox17.TabIndex = 811
        '
        'CheckBox18
        '
        Me.CheckBox18.Location = New System.Drawing.Point(456, 168)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox18.TabIndex = 810
        '
        'CheckBox19
        '
        Me.CheckBox19.Location = New System.Drawing.Point(456, 144)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox19.TabIndex = 809
        '
        'CheckBox20
        '
        Me.CheckBox20.Location = New System.Drawing.Point(456, 120)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox20.TabIndex = 808
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(16, 168)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(158, 24)
        Me.Label18.TabIndex = 807
        Me.Label18.Text = "6. Simulationsjahr"
        '
        'Label19
        '
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(184, 168)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(248, 24)
        Me.Label19.TabIndex = 806
        Me.Label19.Text = "Vorletzte Stunde des Februars"
        '
        'Label20
        '
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(16, 144)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(158, 24)
        Me.Label20.TabIndex = 805
        Me.Label20.Text = "5. Simulationsjahr"
        '
        'Label21
        '
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(184, 144)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(248, 24)
        Me.Label21.TabIndex = 804
        Me.Label21.Text = "Vorletzte Stunde des Februars"
        '
        'Label22
        '
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(16, 120)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(158, 24)
        Me.Label22.TabIndex = 803
        Me.Label22.Text = "4. Simulationsjahr"
        '
        'Label23
        '
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(184, 120)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(248, 24)
        Me.Label23.TabIndex = 802
        Me.Label23.Text = "Vorletzte Stunde des Februars"
        '
        'Label17
        '
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(688, 104)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(344, 80)
        Me.Label17.TabIndex = 801
        Me.Label17.Text = "Auswahl der zu druckenden Temperatur- und/oder Phasenfelder vornehmen, indem Hake" & _
        "n in den CheckBoxen gesetzt werden!"
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(424, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(184, 24)
        Me.Label16.TabIndex = 800
        Me.Label16.Text = "Temperatur        Phase"
        '
        'CheckBox14
        '
        Me.CheckBox14.Location = New System.Drawing.Point(568, 600)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox14.TabIndex = 799
        '
        'CheckBox13
        '
        Me.CheckBox13.Location = New System.Drawing.Point(568, 368)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox13.TabIndex = 798
        '
        'CheckBox12
        '
        Me.CheckBox12.Location = New System.Drawing.Point(568, 344)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox12.TabIndex = 797
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(568, 320)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox11.TabIndex = 796
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(568, 96)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox10.TabIndex = 795
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(568, 72)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox9.TabIndex = 794
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(568, 48)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox8.TabIndex = 793
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.948052!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Magenta
        Me.Button1.Location = New System.Drawing.Point(976, 632)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(136, 32)
        Me.Button1.TabIndex = 792
        Me.Button1.Text = "BEENDEN"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.012987!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(688, 40)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(424, 24)
        Me.TextBox1.TabIndex = 791
        Me.TextBox1.Text = ""
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.White
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.948052!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.Magenta
        Me.Button9.Location = New System.Drawing.Point(808, 632)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(144, 32)
        Me.Button9.TabIndex = 790
        Me.Button9.Text = "DRUCK"
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(456, 600)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox7.TabIndex = 789
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(456, 368)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox6.TabIndex = 788
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(456, 344)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox5.TabIndex = 787
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(456, 320)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox4.TabIndex = 786
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(456, 96)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox3.TabIndex = 785
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(456, 72)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox2.TabIndex = 784
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(456, 48)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox1.TabIndex = 783
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(16, 600)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(440, 24)
        Me.Label15.TabIndex = 782
        Me.Label15.Text = "Letzte durchgeführte Simulation mit Kollektordurchfluss"
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(16, 368)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(158, 24)
        Me.Label9.TabIndex = 781
        Me.Label9.Text = "3. Simulationsjahr"
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(16, 344)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(158, 24)
        Me.Label11.TabIndex = 780
        Me.Label11.Text = "2. Simulationsjahr"
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(16, 320)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(158, 24)
        Me.Label13.TabIndex = 779
        Me.Label13.Text = "1. Simulationsjahr"
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(184, 320)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(256, 24)
        Me.Label14.TabIndex = 778
        Me.Label14.Text = "Vorletzte Stunde des Oktobers"
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(16, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(158, 24)
        Me.Label7.TabIndex = 777
        Me.Label7.Text = "3. Simulationsjahr"
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(184, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(248, 24)
        Me.Label8.TabIndex = 776
        Me.Label8.Text = "Vorletzte Stunde des Februars"
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(16, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(158, 24)
        Me.Label5.TabIndex = 775
        Me.Label5.Text = "2. Simulationsjahr"
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(16, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(158, 24)
        Me.Label4.TabIndex = 774
        Me.Label4.Text = "1. Simulationsjahr"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.14765!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(344, 32)
        Me.Label3.TabIndex = 772
        Me.Label3.Text = "Auswahl des Druckes"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(936, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 23)
        Me.Label2.TabIndex = 771
        Me.Label2.Text = "Pfad und Dateiname:"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(184, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(248, 24)
        Me.Label1.TabIndex = 773
        Me.Label1.Text = "Vorletzte Stunde des Februars"
        '
        'CheckBox41
        '
        Me.CheckBox41.Location = New System.Drawing.Point(568, 640)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox41.TabIndex = 864
        '
        'CheckBox42
        '
        Me.CheckBox42.Location = New System.Drawing.Point(456, 640)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Size = New System.Drawing.Size(32, 24)
        Me.CheckBox42.TabIndex = 863
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(16, 640)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(440, 24)
        Me.Label10.TabIndex = 862
        Me.Label10.Text = "Letzte durchgeführte Simulation "
        '
        'Form6
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 20)
        Me.ClientSize = New System.Drawing.Size(1116, 673)
        Me.Controls.Add(Me.CheckBox41)
        Me.Controls.Add(Me.CheckBox42)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.CheckBox43)
        Me.Controls.Add(Me.CheckBox46)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.CheckBox35)
        Me.Controls.Add(Me.CheckBox36)
        Me.Controls.Add(Me.CheckBox37)
        Me.Controls.Add(Me.CheckBox38)
        Me.Controls.Add(Me.CheckBox39)
        Me.Controls.Add(Me.CheckBox40)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.CheckBox27)
        Me.Controls.Add(Me.CheckBox28)
        Me.Controls.Add(Me.CheckBox30)
        Me.Controls.Add(Me.CheckBox31)
        Me.Controls.Add(Me.CheckBox33)
        Me.Controls.Add(Me.CheckBox34)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.CheckBox29)
        Me.Controls.Add(Me.CheckBox32)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.CheckBox21)
        Me.Controls.Add(Me.CheckBox22)
        Me.Controls.Add(Me.CheckBox23)
        Me.Controls.Add(Me.CheckBox24)
        Me.Controls.Add(Me.CheckBox25)
        Me.Controls.Add(Me.CheckBox26)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.CheckBox15)
        Me.Controls.Add(Me.CheckBox16)
        Me.Controls.Add(Me.CheckBox17)
        Me.Controls.Add(Me.CheckBox18)
        Me.Controls.Add(Me.CheckBox19)
        Me.Controls.Add(Me.CheckBox20)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.CheckBox14)
        Me.Controls.Add(Me.CheckBox13)
        Me.Controls.Add(Me.CheckBox12)
        Me.Controls.Add(Me.CheckBox11)
        Me.Controls.Add(Me.CheckBox10)
        Me.Controls.Add(Me.CheckBox9)
        Me.Controls.Add(Me.CheckBox8)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.CheckBox7)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form6"
        Me.Text = "Druck des Temperatur- / Phasenfeldes"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
