Namespace Programm
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox322 = New System.Windows.Forms.TextBox()
        Me.TextBox321 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.TextBox305 = New System.Windows.Forms.TextBox()
        Me.TextBox306 = New System.Windows.Forms.TextBox()
        Me.TextBox307 = New System.Windows.Forms.TextBox()
        Me.TextBox308 = New System.Windows.Forms.TextBox()
        Me.TextBox309 = New System.Windows.Forms.TextBox()
        Me.TextBox310 = New System.Windows.Forms.TextBox()
        Me.TextBox311 = New System.Windows.Forms.TextBox()
        Me.TextBox312 = New System.Windows.Forms.TextBox()
        Me.TextBox313 = New System.Windows.Forms.TextBox()
        Me.TextBox314 = New System.Windows.Forms.TextBox()
        Me.TextBox315 = New System.Windows.Forms.TextBox()
        Me.TextBox316 = New System.Windows.Forms.TextBox()
        Me.TextBox317 = New System.Windows.Forms.TextBox()
        Me.TextBox318 = New System.Windows.Forms.TextBox()
        Me.TextBox319 = New System.Windows.Forms.TextBox()
        Me.TextBox320 = New System.Windows.Forms.TextBox()
        Me.TextBox289 = New System.Windows.Forms.TextBox()
        Me.TextBox290 = New System.Windows.Forms.TextBox()
        Me.TextBox291 = New System.Windows.Forms.TextBox()
        Me.TextBox292 = New System.Windows.Forms.TextBox()
        Me.TextBox293 = New System.Windows.Forms.TextBox()
        Me.TextBox294 = New System.Windows.Forms.TextBox()
        Me.TextBox295 = New System.Windows.Forms.TextBox()
        Me.TextBox296 = New System.Windows.Forms.TextBox()
        Me.TextBox297 = New System.Windows.Forms.TextBox()
        Me.TextBox298 = New System.Windows.Forms.TextBox()
        Me.TextBox299 = New System.Windows.Forms.TextBox()
        Me.TextBox300 = New System.Windows.Forms.TextBox()
        Me.TextBox301 = New System.Windows.Forms.TextBox()
        Me.TextBox302 = New System.Windows.Forms.TextBox()
        Me.TextBox303 = New System.Windows.Forms.TextBox()
        Me.TextBox304 = New System.Windows.Forms.TextBox()
        Me.TextBox273 = New System.Windows.Forms.TextBox()
        Me.TextBox274 = New System.Windows.Forms.TextBox()
        Me.TextBox275 = New System.Windows.Forms.TextBox()
        Me.TextBox276 = New System.Windows.Forms.TextBox()
        Me.TextBox277 = New System.Windows.Forms.TextBox()
        Me.TextBox278 = New System.Windows.Forms.TextBox()
        Me.TextBox279 = New System.Windows.Forms.TextBox()
        Me.TextBox280 = New System.Windows.Forms.TextBox()
        Me.TextBox281 = New System.Windows.Forms.TextBox()
        Me.TextBox282 = New System.Windows.Forms.TextBox()
        Me.TextBox283 = New System.Windows.Forms.TextBox()
        Me.TextBox284 = New System.Windows.Forms.TextBox()
        Me.TextBox285 = New System.Windows.Forms.TextBox()
        Me.TextBox286 = New System.Windows.Forms.TextBox()
        Me.TextBox287 = New System.Windows.Forms.TextBox()
        Me.TextBox288 = New System.Windows.Forms.TextBox()
        Me.TextBox257 = New System.Windows.Forms.TextBox()
        Me.TextBox258 = New System.Windows.Forms.TextBox()
        Me.TextBox259 = New System.Windows.Forms.TextBox()
        Me.TextBox260 = New System.Windows.Forms.TextBox()
        Me.TextBox261 = New System.Windows.Forms.TextBox()
        Me.TextBox262 = New System.Windows.Forms.TextBox()
        Me.TextBox263 = New System.Windows.Forms.TextBox()
        Me.TextBox264 = New System.Windows.Forms.TextBox()
        Me.TextBox265 = New System.Windows.Forms.TextBox()
        Me.TextBox266 = New System.Windows.Forms.TextBox()
        Me.TextBox267 = New System.Windows.Forms.TextBox()
        Me.TextBox268 = New System.Windows.Forms.TextBox()
        Me.TextBox269 = New System.Windows.Forms.TextBox()
        Me.TextBox270 = New System.Windows.Forms.TextBox()
        Me.TextBox271 = New System.Windows.Forms.TextBox()
        Me.TextBox272 = New System.Windows.Forms.TextBox()
        Me.TextBox241 = New System.Windows.Forms.TextBox()
        Me.TextBox242 = New System.Windows.Forms.TextBox()
        Me.TextBox243 = New System.Windows.Forms.TextBox()
        Me.TextBox244 = New System.Windows.Forms.TextBox()
        Me.TextBox245 = New System.Windows.Forms.TextBox()
        Me.TextBox246 = New System.Windows.Forms.TextBox()
        Me.TextBox247 = New System.Windows.Forms.TextBox()
        Me.TextBox248 = New System.Windows.Forms.TextBox()
        Me.TextBox249 = New System.Windows.Forms.TextBox()
        Me.TextBox250 = New System.Windows.Forms.TextBox()
        Me.TextBox251 = New System.Windows.Forms.TextBox()
        Me.TextBox252 = New System.Windows.Forms.TextBox()
        Me.TextBox253 = New System.Windows.Forms.TextBox()
        Me.TextBox254 = New System.Windows.Forms.TextBox()
        Me.TextBox255 = New System.Windows.Forms.TextBox()
        Me.TextBox256 = New System.Windows.Forms.TextBox()
        Me.TextBox225 = New System.Windows.Forms.TextBox()
        Me.TextBox226 = New System.Windows.Forms.TextBox()
        Me.TextBox227 = New System.Windows.Forms.TextBox()
        Me.TextBox228 = New System.Windows.Forms.TextBox()
        Me.TextBox229 = New System.Windows.Forms.TextBox()
        Me.TextBox230 = New System.Windows.Forms.TextBox()
        Me.TextBox231 = New System.Windows.Forms.TextBox()
        Me.TextBox232 = New System.Windows.Forms.TextBox()
        Me.TextBox233 = New System.Windows.Forms.TextBox()
        Me.TextBox234 = New System.Windows.Forms.TextBox()
        Me.TextBox235 = New System.Windows.Forms.TextBox()
        Me.TextBox236 = New System.Windows.Forms.TextBox()
        Me.TextBox237 = New System.Windows.Forms.TextBox()
        Me.TextBox238 = New System.Windows.Forms.TextBox()
        Me.TextBox239 = New System.Windows.Forms.TextBox()
        Me.TextBox240 = New System.Windows.Forms.TextBox()
        Me.TextBox209 = New System.Windows.Forms.TextBox()
        Me.TextBox210 = New System.Windows.Forms.TextBox()
        Me.TextBox211 = New System.Windows.Forms.TextBox()
        Me.TextBox212 = New System.Windows.Forms.TextBox()
        Me.TextBox213 = New System.Windows.Forms.TextBox()
        Me.TextBox214 = New System.Windows.Forms.TextBox()
        Me.TextBox215 = New System.Windows.Forms.TextBox()
        Me.TextBox216 = New System.Windows.Forms.TextBox()
        Me.TextBox217 = New System.Windows.Forms.TextBox()
        Me.TextBox218 = New System.Windows.Forms.TextBox()
        Me.TextBox219 = New System.Windows.Forms.TextBox()
        Me.TextBox220 = New System.Windows.Forms.TextBox()
        Me.TextBox221 = New System.Windows.Forms.TextBox()
        Me.TextBox222 = New System.Windows.Forms.TextBox()
        Me.TextBox223 = New System.Windows.Forms.TextBox()
        Me.TextBox224 = New System.Windows.Forms.TextBox()
        Me.TextBox193 = New System.Windows.Forms.TextBox()
        Me.TextBox194 = New System.Windows.Forms.TextBox()
        Me.TextBox195 = New System.Windows.Forms.TextBox()
        Me.TextBox196 = New System.Windows.Forms.TextBox()
        Me.TextBox197 = New System.Windows.Forms.TextBox()
        Me.TextBox198 = New System.Windows.Forms.TextBox()
        Me.TextBox199 = New System.Windows.Forms.TextBox()
        Me.TextBox200 = New System.Windows.Forms.TextBox()
        Me.TextBox201 = New System.Windows.Forms.TextBox()
        Me.TextBox202 = New System.Windows.Forms.TextBox()
        Me.TextBox203 = New System.Windows.Forms.TextBox()
        Me.TextBox204 = New System.Windows.Forms.TextBox()
        Me.TextBox205 = New System.Windows.Forms.TextBox()
        Me.TextBox206 = New System.Windows.Forms.TextBox()
        Me.TextBox207 = New System.Windows.Forms.TextBox()
        Me.TextBox208 = New System.Windows.Forms.TextBox()
        Me.TextBox177 = New System.Windows.Forms.TextBox()
        Me.TextBox178 = New System.Windows.Forms.TextBox()
        Me.TextBox179 = New System.Windows.Forms.TextBox()
        Me.TextBox180 = New System.Windows.Forms.TextBox()
        Me.TextBox181 = New System.Windows.Forms.TextBox()
        Me.TextBox182 = New System.Windows.Forms.TextBox()
        Me.TextBox183 = New System.Windows.Forms.TextBox()
        Me.TextBox184 = New System.Windows.Forms.TextBox()
        Me.TextBox185 = New System.Windows.Forms.TextBox()
        Me.TextBox186 = New System.Windows.Forms.TextBox()
        Me.TextBox187 = New System.Windows.Forms.TextBox()
        Me.TextBox188 = New System.Windows.Forms.TextBox()
        Me.TextBox189 = New System.Windows.Forms.TextBox()
        Me.TextBox190 = New System.Windows.Forms.TextBox()
        Me.TextBox191 = New System.Windows.Forms.TextBox()
        Me.TextBox192 = New System.Windows.Forms.TextBox()
        Me.TextBox161 = New System.Windows.Forms.TextBox()
        Me.TextBox162 = New System.Windows.Forms.TextBox()
        Me.TextBox163 = New System.Windows.Forms.TextBox()
        Me.TextBox164 = New System.Windows.Forms.TextBox()
        Me.TextBox165 = New System.Windows.Forms.TextBox()
        Me.TextBox166 = New System.Windows.Forms.TextBox()
        Me.TextBox167 = New System.Windows.Forms.TextBox()
        Me.TextBox168 = New System.Windows.Forms.TextBox()
        Me.TextBox169 = New System.Windows.Forms.TextBox()
        Me.TextBox170 = New System.Windows.Forms.TextBox()
        Me.TextBox171 = New System.Windows.Forms.TextBox()
        Me.TextBox172 = New System.Windows.Forms.TextBox()
        Me.TextBox173 = New System.Windows.Forms.TextBox()
        Me.TextBox174 = New System.Windows.Forms.TextBox()
        Me.TextBox175 = New System.Windows.Forms.TextBox()
        Me.TextBox176 = New System.Windows.Forms.TextBox()
        Me.TextBox145 = New System.Windows.Forms.TextBox()
        Me.TextBox146 = New System.Windows.Forms.TextBox()
        Me.TextBox147 = New System.Windows.Forms.TextBox()
        Me.TextBox148 = New System.Windows.Forms.TextBox()
        Me.TextBox149 = New System.Windows.Forms.TextBox()
        Me.TextBox150 = New System.Windows.Forms.TextBox()
        Me.TextBox151 = New System.Windows.Forms.TextBox()
        Me.TextBox152 = New System.Windows.Forms.TextBox()
        Me.TextBox153 = New System.Windows.Forms.TextBox()
        Me.TextBox154 = New System.Windows.Forms.TextBox()
        Me.TextBox155 = New System.Windows.Forms.TextBox()
        Me.TextBox156 = New System.Windows.Forms.TextBox()
        Me.TextBox157 = New System.Windows.Forms.TextBox()
        Me.TextBox158 = New System.Windows.Forms.TextBox()
        Me.TextBox159 = New System.Windows.Forms.TextBox()
        Me.TextBox160 = New System.Windows.Forms.TextBox()
        Me.TextBox129 = New System.Windows.Forms.TextBox()
        Me.TextBox130 = New System.Windows.Forms.TextBox()
        Me.TextBox131 = New System.Windows.Forms.TextBox()
        Me.TextBox132 = New System.Windows.Forms.TextBox()
        Me.TextBox133 = New System.Windows.Forms.TextBox()
        Me.TextBox134 = New System.Windows.Forms.TextBox()
        Me.TextBox135 = New System.Windows.Forms.TextBox()
        Me.TextBox136 = New System.Windows.Forms.TextBox()
        Me.TextBox137 = New System.Windows.Forms.TextBox()
        Me.TextBox138 = New System.Windows.Forms.TextBox()
        Me.TextBox139 = New System.Windows.Forms.TextBox()
        Me.TextBox140 = New System.Windows.Forms.TextBox()
        Me.TextBox141 = New System.Windows.Forms.TextBox()
        Me.TextBox142 = New System.Windows.Forms.TextBox()
        Me.TextBox143 = New System.Windows.Forms.TextBox()
        Me.TextBox144 = New System.Windows.Forms.TextBox()
        Me.TextBox113 = New System.Windows.Forms.TextBox()
        Me.TextBox114 = New System.Windows.Forms.TextBox()
        Me.TextBox115 = New System.Windows.Forms.TextBox()
        Me.TextBox116 = New System.Windows.Forms.TextBox()
        Me.TextBox117 = New System.Windows.Forms.TextBox()
        Me.TextBox118 = New System.Windows.Forms.TextBox()
        Me.TextBox119 = New System.Windows.Forms.TextBox()
        Me.TextBox120 = New System.Windows.Forms.TextBox()
        Me.TextBox121 = New System.Windows.Forms.TextBox()
        Me.TextBox122 = New System.Windows.Forms.TextBox()
        Me.TextBox123 = New System.Windows.Forms.TextBox()
        Me.TextBox124 = New System.Windows.Forms.TextBox()
        Me.TextBox125 = New System.Windows.Forms.TextBox()
        Me.TextBox126 = New System.Windows.Forms.TextBox()
        Me.TextBox127 = New System.Windows.Forms.TextBox()
        Me.TextBox128 = New System.Windows.Forms.TextBox()
        Me.TextBox97 = New System.Windows.Forms.TextBox()
        Me.TextBox98 = New System.Windows.Forms.TextBox()
        Me.TextBox99 = New System.Windows.Forms.TextBox()
        Me.TextBox100 = New System.Windows.Forms.TextBox()
        Me.TextBox101 = New System.Windows.Forms.TextBox()
        Me.TextBox102 = New System.Windows.Forms.TextBox()
        Me.TextBox103 = New System.Windows.Forms.TextBox()
        Me.TextBox104 = New System.Windows.Forms.TextBox()
        Me.TextBox105 = New System.Windows.Forms.TextBox()
        Me.TextBox106 = New System.Windows.Forms.TextBox()
        Me.TextBox107 = New System.Windows.Forms.TextBox()
        Me.TextBox108 = New System.Windows.Forms.TextBox()
        Me.TextBox109 = New System.Windows.Forms.TextBox()
        Me.TextBox110 = New System.Windows.Forms.TextBox()
        Me.TextBox111 = New System.Windows.Forms.TextBox()
        Me.TextBox112 = New System.Windows.Forms.TextBox()
        Me.TextBox81 = New System.Windows.Forms.TextBox()
        Me.TextBox82 = New System.Windows.Forms.TextBox()
        Me.TextBox83 = New System.Windows.Forms.TextBox()
        Me.TextBox84 = New System.Windows.Forms.TextBox()
        Me.TextBox85 = New System.Windows.Forms.TextBox()
        Me.TextBox86 = New System.Windows.Forms.TextBox()
        Me.TextBox87 = New System.Windows.Forms.TextBox()
        Me.TextBox88 = New System.Windows.Forms.TextBox()
        Me.TextBox89 = New System.Windows.Forms.TextBox()
        Me.TextBox90 = New System.Windows.Forms.TextBox()
        Me.TextBox91 = New System.Windows.Forms.TextBox()
        Me.TextBox92 = New System.Windows.Forms.TextBox()
        Me.TextBox93 = New System.Windows.Forms.TextBox()
        Me.TextBox94 = New System.Windows.Forms.TextBox()
        Me.TextBox95 = New System.Windows.Forms.TextBox()
        Me.TextBox96 = New System.Windows.Forms.TextBox()
        Me.TextBox65 = New System.Windows.Forms.TextBox()
        Me.TextBox66 = New System.Windows.Forms.TextBox()
        Me.TextBox67 = New System.Windows.Forms.TextBox()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.TextBox70 = New System.Windows.Forms.TextBox()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.TextBox72 = New System.Windows.Forms.TextBox()
        Me.TextBox73 = New System.Windows.Forms.TextBox()
        Me.TextBox74 = New System.Windows.Forms.TextBox()
        Me.TextBox75 = New System.Windows.Forms.TextBox()
        Me.TextBox76 = New System.Windows.Forms.TextBox()
        Me.TextBox77 = New System.Windows.Forms.TextBox()
        Me.TextBox78 = New System.Windows.Forms.TextBox()
        Me.TextBox79 = New System.Windows.Forms.TextBox()
        Me.TextBox80 = New System.Windows.Forms.TextBox()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.TextBox58 = New System.Windows.Forms.TextBox()
        Me.TextBox59 = New System.Windows.Forms.TextBox()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TextBox323 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TextBox322
        '
        Me.TextBox322.BackColor = System.Drawing.Color.White
        Me.TextBox322.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox322.ForeColor = System.Drawing.Color.Fuchsia
        Me.TextBox322.Location = New System.Drawing.Point(709, 47)
        Me.TextBox322.Name = "TextBox322"
        Me.TextBox322.Size = New System.Drawing.Size(739, 27)
        Me.TextBox322.TabIndex = 1330
        Me.TextBox322.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox321
        '
        Me.TextBox321.BackColor = System.Drawing.Color.White
        Me.TextBox321.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox321.ForeColor = System.Drawing.Color.Fuchsia
        Me.TextBox321.Location = New System.Drawing.Point(707, 8)
        Me.TextBox321.Name = "TextBox321"
        Me.TextBox321.Size = New System.Drawing.Size(739, 27)
        Me.TextBox321.TabIndex = 1329
        Me.TextBox321.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Magenta
        Me.Button2.Location = New System.Drawing.Point(1199, 924)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(224, 40)
        Me.Button2.TabIndex = 1328
        Me.Button2.Text = "ENDE"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Magenta
        Me.Button1.Location = New System.Drawing.Point(1214, 768)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(224, 40)
        Me.Button1.TabIndex = 1327
        Me.Button1.Text = "Anzeigen"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel6.Location = New System.Drawing.Point(17, 137)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1424, 4)
        Me.Panel6.TabIndex = 1326
        '
        'TextBox305
        '
        Me.TextBox305.BackColor = System.Drawing.Color.White
        Me.TextBox305.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox305.ForeColor = System.Drawing.Color.Black
        Me.TextBox305.Location = New System.Drawing.Point(1353, 726)
        Me.TextBox305.Name = "TextBox305"
        Me.TextBox305.Size = New System.Drawing.Size(80, 22)
        Me.TextBox305.TabIndex = 1320
        Me.TextBox305.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox306
        '
        Me.TextBox306.BackColor = System.Drawing.Color.White
        Me.TextBox306.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox306.ForeColor = System.Drawing.Color.Black
        Me.TextBox306.Location = New System.Drawing.Point(1265, 726)
        Me.TextBox306.Name = "TextBox306"
        Me.TextBox306.Size = New System.Drawing.Size(80, 22)
        Me.TextBox306.TabIndex = 1319
        Me.TextBox306.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox307
        '
        Me.TextBox307.BackColor = System.Drawing.Color.White
        Me.TextBox307.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox307.ForeColor = System.Drawing.Color.Black
        Me.TextBox307.Location = New System.Drawing.Point(1177, 726)
        Me.TextBox307.Name = "TextBox307"
        Me.TextBox307.Size = New System.Drawing.Size(80, 22)
        Me.TextBox307.TabIndex = 1318
        Me.TextBox307.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox308
        '
        Me.TextBox308.BackColor = System.Drawing.Color.White
        Me.TextBox308.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox308.ForeColor = System.Drawing.Color.Black
        Me.TextBox308.Location = New System.Drawing.Point(1089, 726)
        Me.TextBox308.Name = "TextBox308"
        Me.TextBox308.Size = New System.Drawing.Size(80, 22)
        Me.TextBox308.TabIndex = 1317
        Me.TextBox308.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox309
        '
        Me.TextBox309.BackColor = System.Drawing.Color.White
        Me.TextBox309.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox309.ForeColor = System.Drawing.Color.Black
        Me.TextBox309.Location = New System.Drawing.Point(977, 726)
        Me.TextBox309.Name = "TextBox309"
        Me.TextBox309.Size = New System.Drawing.Size(80, 22)
        Me.TextBox309.TabIndex = 1316
        Me.TextBox309.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox310
        '
        Me.TextBox310.BackColor = System.Drawing.Color.White
        Me.TextBox310.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox310.ForeColor = System.Drawing.Color.Black
        Me.TextBox310.Location = New System.Drawing.Point(889, 726)
        Me.TextBox310.Name = "TextBox310"
        Me.TextBox310.Size = New System.Drawing.Size(80, 22)
        Me.TextBox310.TabIndex = 1315
        Me.TextBox310.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox311
        '
        Me.TextBox311.BackColor = System.Drawing.Color.White
        Me.TextBox311.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox311.ForeColor = System.Drawing.Color.Black
        Me.TextBox311.Location = New System.Drawing.Point(801, 726)
        Me.TextBox311.Name = "TextBox311"
        Me.TextBox311.Size = New System.Drawing.Size(80, 22)
        Me.TextBox311.TabIndex = 1314
        Me.TextBox311.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox312
        '
        Me.TextBox312.BackColor = System.Drawing.Color.White
        Me.TextBox312.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox312.ForeColor = System.Drawing.Color.Black
        Me.TextBox312.Location = New System.Drawing.Point(713, 726)
        Me.TextBox312.Name = "TextBox312"
        Me.TextBox312.Size = New System.Drawing.Size(80, 22)
        Me.TextBox312.TabIndex = 1313
        Me.TextBox312.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox313
        '
        Me.TextBox313.BackColor = System.Drawing.Color.White
        Me.TextBox313.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox313.ForeColor = System.Drawing.Color.Black
        Me.TextBox313.Location = New System.Drawing.Point(601, 726)
        Me.TextBox313.Name = "TextBox313"
        Me.TextBox313.Size = New System.Drawing.Size(80, 22)
        Me.TextBox313.TabIndex = 1312
        Me.TextBox313.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox314
        '
        Me.TextBox314.BackColor = System.Drawing.Color.White
        Me.TextBox314.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox314.ForeColor = System.Drawing.Color.Black
        Me.TextBox314.Location = New System.Drawing.Point(513, 726)
        Me.TextBox314.Name = "TextBox314"
        Me.TextBox314.Size = New System.Drawing.Size(80, 22)
        Me.TextBox314.TabIndex = 1311
        Me.TextBox314.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox315
        '
        Me.TextBox315.BackColor = System.Drawing.Color.White
        Me.TextBox315.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox315.ForeColor = System.Drawing.Color.Black
        Me.TextBox315.Location = New System.Drawing.Point(425, 726)
        Me.TextBox315.Name = "TextBox315"
        Me.TextBox315.Size = New System.Drawing.Size(80, 22)
        Me.TextBox315.TabIndex = 1310
        Me.TextBox315.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox316
        '
        Me.TextBox316.BackColor = System.Drawing.Color.White
        Me.TextBox316.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox316.ForeColor = System.Drawing.Color.Black
        Me.TextBox316.Location = New System.Drawing.Point(337, 726)
        Me.TextBox316.Name = "TextBox316"
        Me.TextBox316.Size = New System.Drawing.Size(80, 22)
        Me.TextBox316.TabIndex = 1309
        Me.TextBox316.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox317
        '
        Me.TextBox317.BackColor = System.Drawing.Color.White
        Me.TextBox317.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox317.ForeColor = System.Drawing.Color.Black
        Me.TextBox317.Location = New System.Drawing.Point(249, 726)
        Me.TextBox317.Name = "TextBox317"
        Me.TextBox317.Size = New System.Drawing.Size(80, 22)
        Me.TextBox317.TabIndex = 1308
        Me.TextBox317.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox318
        '
        Me.TextBox318.BackColor = System.Drawing.Color.White
        Me.TextBox318.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox318.ForeColor = System.Drawing.Color.Black
        Me.TextBox318.Location = New System.Drawing.Point(161, 726)
        Me.TextBox318.Name = "TextBox318"
        Me.TextBox318.Size = New System.Drawing.Size(80, 22)
        Me.TextBox318.TabIndex = 1307
        Me.TextBox318.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox319
        '
        Me.TextBox319.BackColor = System.Drawing.Color.White
        Me.TextBox319.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox319.ForeColor = System.Drawing.Color.Black
        Me.TextBox319.Location = New System.Drawing.Point(89, 726)
        Me.TextBox319.Name = "TextBox319"
        Me.TextBox319.Size = New System.Drawing.Size(40, 22)
        Me.TextBox319.TabIndex = 1306
        Me.TextBox319.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox320
        '
        Me.TextBox320.BackColor = System.Drawing.Color.White
        Me.TextBox320.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox320.ForeColor = System.Drawing.Color.Fuchsia
        Me.TextBox320.Location = New System.Drawing.Point(25, 726)
        Me.TextBox320.Name = "TextBox320"
        Me.TextBox320.Size = New System.Drawing.Size(40, 27)
        Me.TextBox320.TabIndex = 1305
        Me.TextBox320.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox289
        '
        Me.TextBox289.BackColor = System.Drawing.Color.White
        Me.TextBox289.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox289.ForeColor = System.Drawing.Color.Black
        Me.TextBox289.Location = New System.Drawing.Point(1353, 694)
        Me.TextBox289.Name = "TextBox289"
        Me.TextBox289.Size = New System.Drawing.Size(80, 22)
        Me.TextBox289.TabIndex = 1304
        Me.TextBox289.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox290
        '
        Me.TextBox290.BackColor = System.Drawing.Color.White
        Me.TextBox290.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox290.ForeColor = System.Drawing.Color.Black
        Me.TextBox290.Location = New System.Drawing.Point(1265, 694)
        Me.TextBox290.Name = "TextBox290"
        Me.TextBox290.Size = New System.Drawing.Size(80, 22)
        Me.TextBox290.TabIndex = 1303
        Me.TextBox290.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox291
        '
        Me.TextBox291.BackColor = System.Drawing.Color.White
        Me.TextBox291.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox291.ForeColor = System.Drawing.Color.Black
        Me.TextBox291.Location = New System.Drawing.Point(1177, 694)
        Me.TextBox291.Name = "TextBox291"
        Me.TextBox291.Size = New System.Drawing.Size(80, 22)
        Me.TextBox291.TabIndex = 1302
        Me.TextBox291.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox292
        '
        Me.TextBox292.BackColor = System.Drawing.Color.White
        Me.TextBox292.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox292.ForeColor = System.Drawing.Color.Black
        Me.TextBox292.Location = New System.Drawing.Point(1089, 694)
        Me.TextBox292.Name = "TextBox292"
        Me.TextBox292.Size = New System.Drawing.Size(80, 22)
        Me.TextBox292.TabIndex = 1301
        Me.TextBox292.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox293
        '
        Me.TextBox293.BackColor = System.Drawing.Color.White
        Me.TextBox293.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox293.ForeColor = System.Drawing.Color.Black
        Me.TextBox293.Location = New System.Drawing.Point(977, 694)
        Me.TextBox293.Name = "TextBox293"
        Me.TextBox293.Size = New System.Drawing.Size(80, 22)
        Me.TextBox293.TabIndex = 1300
        Me.TextBox293.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox294
        '
        Me.TextBox294.BackColor = System.Drawing.Color.White
        Me.TextBox294.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox294.ForeColor = System.Drawing.Color.Black
        Me.TextBox294.Location = New System.Drawing.Point(889, 694)
        Me.TextBox294.Name = "TextBox294"
        Me.TextBox294.Size = New System.Drawing.Size(80, 22)
        Me.TextBox294.TabIndex = 1299
        Me.TextBox294.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox295
        '
        Me.TextBox295.BackColor = System.Drawing.Color.White
        Me.TextBox295.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox295.ForeColor = System.Drawing.Color.Black
        Me.TextBox295.Location = New System.Drawing.Point(801, 694)
        Me.TextBox295.Name = "TextBox295"
        Me.TextBox295.Size = New System.Drawing.Size(80, 22)
        Me.TextBox295.TabIndex = 1298
        Me.TextBox295.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox296
        '
        Me.TextBox296.BackColor = System.Drawing.Color.White
        Me.TextBox296.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox296.ForeColor = System.Drawing.Color.Black
        Me.TextBox296.Location = New System.Drawing.Point(713, 694)
        Me.TextBox296.Name = "TextBox296"
        Me.TextBox296.Size = New System.Drawing.Size(80, 22)
        Me.TextBox296.TabIndex = 1297
        Me.TextBox296.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox297
        '
        Me.TextBox297.BackColor = System.Drawing.Color.White
        Me.TextBox297.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox297.ForeColor = System.Drawing.Color.Black
        Me.TextBox297.Location = New System.Drawing.Point(601, 694)
        Me.TextBox297.Name = "TextBox297"
        Me.TextBox297.Size = New System.Drawing.Size(80, 22)
        Me.TextBox297.TabIndex = 1296
        Me.TextBox297.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox298
        '
        Me.TextBox298.BackColor = System.Drawing.Color.White
        Me.TextBox298.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox298.ForeColor = System.Drawing.Color.Black
        Me.TextBox298.Location = New System.Drawing.Point(513, 694)
        Me.TextBox298.Name = "TextBox298"
        Me.TextBox298.Size = New System.Drawing.Size(80, 22)
        Me.TextBox298.TabIndex = 1295
        Me.TextBox298.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox299
        '
        Me.TextBox299.BackColor = System.Drawing.Color.White
        Me.TextBox299.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox299.ForeColor = System.Drawing.Color.Black
        Me.TextBox299.Location = New System.Drawing.Point(425, 694)
        Me.TextBox299.Name = "TextBox299"
        Me.TextBox299.Size = New System.Drawing.Size(80, 22)
        Me.TextBox299.TabIndex = 1294
        Me.TextBox299.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox300
        '
        Me.TextBox300.BackColor = System.Drawing.Color.White
        Me.TextBox300.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox300.ForeColor = System.Drawing.Color.Black
        Me.TextBox300.Location = New System.Drawing.Point(337, 694)
        Me.TextBox300.Name = "TextBox300"
        Me.TextBox300.Size = New System.Drawing.Size(80, 22)
        Me.TextBox300.TabIndex = 1293
        Me.TextBox300.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox301
        '
        Me.TextBox301.BackColor = System.Drawing.Color.White
        Me.TextBox301.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox301.ForeColor = System.Drawing.Color.Black
        Me.TextBox301.Location = New System.Drawing.Point(249, 694)
        Me.TextBox301.Name = "TextBox301"
        Me.TextBox301.Size = New System.Drawing.Size(80, 22)
        Me.TextBox301.TabIndex = 1292
        Me.TextBox301.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox302
        '
        Me.TextBox302.BackColor = System.Drawing.Color.White
        Me.TextBox302.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox302.ForeColor = System.Drawing.Color.Black
        Me.TextBox302.Location = New System.Drawing.Point(161, 694)
        Me.TextBox302.Name = "TextBox302"
        Me.TextBox302.Size = New System.Drawing.Size(80, 22)
        Me.TextBox302.TabIndex = 1291
        Me.TextBox302.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox303
        '
        Me.TextBox303.BackColor = System.Drawing.Color.White
        Me.TextBox303.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox303.ForeColor = System.Drawing.Color.Black
        Me.TextBox303.Location = New System.Drawing.Point(89, 694)
        Me.TextBox303.Name = "TextBox303"
        Me.TextBox303.Size = New System.Drawing.Size(40, 22)
        Me.TextBox303.TabIndex = 1290
        Me.TextBox303.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox304
        '
        Me.TextBox304.BackColor = System.Drawing.Color.White
        Me.TextBox304.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox304.ForeColor = System.Drawing.Color.Fuchsia
        Me.TextBox304.Location = New System.Drawing.Point(25, 694)
        Me.TextBox304.Name = "TextBox304"
        Me.TextBox304.Size = New System.Drawing.Size(40, 27)
        Me.TextBox304.TabIndex = 1289
        Me.TextBox304.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox273
        '
        Me.TextBox273.BackColor = System.Drawing.Color.White
        Me.TextBox273.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox273.ForeColor = System.Drawing.Color.Black
        Me.TextBox273.Location = New System.Drawing.Point(1353, 662)
        Me.TextBox273.Name = "TextBox273"
        Me.TextBox273.Size = New System.Drawing.Size(80, 22)
        Me.TextBox273.TabIndex = 1288
        Me.TextBox273.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox274
        '
        Me.TextBox274.BackColor = System.Drawing.Color.White
        Me.TextBox274.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox274.ForeColor = System.Drawing.Color.Black
        Me.TextBox274.Location = New System.Drawing.Point(1265, 662)
        Me.TextBox274.Name = "TextBox274"
        Me.TextBox274.Size = New System.Drawing.Size(80, 22)
        Me.TextBox274.TabIndex = 1287
        Me.TextBox274.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox275
        '
        Me.TextBox275.BackColor = System.Drawing.Color.White
        Me.TextBox275.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox275.ForeColor = System.Drawing.Color.Black
        Me.TextBox275.Location = New System.Drawing.Point(1177, 662)
        Me.TextBox275.Name = "TextBox275"
        Me.TextBox275.Size = New System.Drawing.Size(80, 22)
        Me.TextBox275.TabIndex = 1286
        Me.TextBox275.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox276
        '
        Me.TextBox276.BackColor = System.Drawing.Color.White
        Me.TextBox276.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox276.ForeColor = System.Drawing.Color.Black
        Me.TextBox276.Location = New System.Drawing.Point(1089, 662)
        Me.TextBox276.Name = "TextBox276"
        Me.TextBox276.Size = New System.Drawing.Size(80, 22)
        Me.TextBox276.TabIndex = 1285
        Me.TextBox276.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox277
        '
        Me.TextBox277.BackColor = System.Drawing.Color.White
        Me.TextBox277.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox277.ForeColor = System.Drawing.Color.Black
        Me.TextBox277.Location = New System.Drawing.Point(977, 662)
        Me.TextBox277.Name = "TextBox277"
        Me.TextBox277.Size = New System.Drawing.Size(80, 22)
        Me.TextBox277.TabIndex = 1284
        Me.TextBox277.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox278
        '
        Me.TextBox278.BackColor = System.Drawing.Color.White
        Me.TextBox278.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox278.ForeColor = System.Drawing.Color.Black
        Me.TextBox278.Location = New System.Drawing.Point(889, 662)
        Me.TextBox278.Name = "TextBox278"
        Me.TextBox278.Size = New System.Drawing.Size(80, 22)
        Me.TextBox278.TabIndex = 1283
        Me.TextBox278.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox279
        '
        Me.TextBox279.BackColor = System.Drawing.Color.White
        Me.TextBox279.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox279.ForeColor = System.Drawing.Color.Black
        Me.TextBox279.Location = New System.Drawing.Point(801, 662)
        Me.TextBox279.Name = "TextBox279"
        Me.TextBox279.Size = New System.Drawing.Size(80, 22)
        Me.TextBox279.TabIndex = 1282
        Me.TextBox279.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox280
        '
        Me.TextBox280.BackColor = System.Drawing.Color.White
        Me.TextBox280.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox280.ForeColor = System.Drawing.Color.Black
        Me.TextBox280.Location = New System.Drawing.Point(713, 662)
        Me.TextBox280.Name = "TextBox280"
        Me.TextBox280.Size = New System.Drawing.Size(80, 22)
        Me.TextBox280.TabIndex = 1281
        Me.TextBox280.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox281
        '
        Me.TextBox281.BackColor = System.Drawing.Color.White
        Me.TextBox281.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox281.ForeColor = System.Drawing.Color.Black
        Me.TextBox281.Location = New System.Drawing.Point(601, 662)
        Me.TextBox281.Name = "TextBox281"
        Me.TextBox281.Size = New System.Drawing.Size(80, 22)
        Me.TextBox281.TabIndex = 1280
        Me.TextBox281.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox282
        '
        Me.TextBox282.BackColor = System.Drawing.Color.White
        Me.TextBox282.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox282.ForeColor = System.Drawing.Color.Black
        Me.TextBox282.Location = New System.Drawing.Point(513, 662)
        Me.TextBox282.Name = "TextBox282"
        Me.TextBox282.Size = New System.Drawing.Size(80, 22)
        Me.TextBox282.TabIndex = 1279
        Me.TextBox282.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox283
        '
        Me.TextBox283.BackColor = System.Drawing.Color.White
        Me.TextBox283.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox283.ForeColor = System.Drawing.Color.Black
        Me.TextBox283.Location = New System.Drawing.Point(425, 662)
        Me.TextBox283.Name = "TextBox283"
        Me.TextBox283.Size = New System.Drawing.Size(80, 22)
        Me.TextBox283.TabIndex = 1278
        Me.TextBox283.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox284
        '
        Me.TextBox284.BackColor = System.Drawing.Color.White
        Me.TextBox284.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox284.ForeColor = System.Drawing.Color.Black
        Me.TextBox284.Location = New System.Drawing.Point(337, 662)
        Me.TextBox284.Name = "TextBox284"
        Me.TextBox284.Size = New System.Drawing.Size(80, 22)
        Me.TextBox284.TabIndex = 1277
        Me.TextBox284.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox285
        '
        Me.TextBox285.BackColor = System.Drawing.Color.White
        Me.TextBox285.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox285.ForeColor = System.Drawing.Color.Black
        Me.TextBox285.Location = New System.Drawing.Point(249, 662)
        Me.TextBox285.Name = "TextBox285"
        Me.TextBox285.Size = New System.Drawing.Size(80, 22)
        Me.TextBox285.TabIndex = 1276
        Me.TextBox285.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox286
        '
        Me.TextBox286.BackColor = System.Drawing.Color.White
        Me.TextBox286.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox286.ForeColor = System.Drawing.Color.Black
        Me.TextBox286.Location = New System.Drawing.Point(161, 662)
        Me.TextBox286.Name = "TextBox286"
        Me.TextBox286.Size = New System.Drawing.Size(80, 22)
        Me.TextBox286.TabIndex = 1275
        Me.TextBox286.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox287
        '
        Me.TextBox287.BackColor = System.Drawing.Color.White
        Me.TextBox287.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox287.ForeColor = System.Drawing.Color.Black
        Me.TextBox287.Location = New System.Drawing.Point(89, 662)
        Me.TextBox287.Name = "TextBox287"
        Me.TextBox287.Size = New System.Drawing.Size(40, 22)
        Me.TextBox287.TabIndex = 1274
        Me.TextBox287.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox288
        '
        Me.TextBox288.BackColor = System.Drawing.Color.White
        Me.TextBox288.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox288.ForeColor = System.Drawing.Color.Fuchsia
        Me.TextBox288.Location = New System.Drawing.Point(25, 662)
        Me.TextBox288.Name = "TextBox288"
        Me.TextBox288.Size = New System.Drawing.Size(40, 27)
        Me.TextBox288.TabIndex = 1273
        Me.TextBox288.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox257
        '
        Me.TextBox257.BackColor = System.Drawing.Color.White
        Me.TextBox257.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox257.ForeColor = System.Drawing.Color.Black
        Me.TextBox257.Location = New System.Drawing.Point(1353, 630)
        Me.TextBox257.Name = "TextBox257"
        Me.TextBox257.Size = New System.Drawing.Size(80, 22)
        Me.TextBox257.TabIndex = 1272
        Me.TextBox257.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox258
        '
        Me.TextBox258.BackColor = System.Drawing.Color.White
        Me.TextBox258.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox258.ForeColor = System.Drawing.Color.Black
        Me.TextBox258.Location = New System.Drawing.Point(1265, 630)
        Me.TextBox258.Name = "TextBox258"
        Me.TextBox258.Size = New System.Drawing.Size(80, 22)
        Me.TextBox258.TabIndex = 1271
        Me.TextBox258.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox259
        '
        Me.TextBox259.BackColor = System.Drawing.Color.White
        Me.TextBox259.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox259.ForeColor = System.Drawing.Color.Black
        Me.TextBox259.Location = New System.Drawing.Point(1177, 630)
        Me.TextBox259.Name = "TextBox259"
        Me.TextBox259.Size = New System.Drawing.Size(80, 22)
        Me.TextBox259.TabIndex = 1270
        Me.TextBox259.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox260
        '
        Me.TextBox260.BackColor = System.Drawing.Color.White
        Me.TextBox260.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox260.ForeColor = System.Drawing.Color.Black
        Me.TextBox260.Location = New System.Drawing.Point(1089, 630)
        Me.TextBox260.Name = "TextBox260"
        Me.TextBox260.Size = New System.Drawing.Size(80, 22)
        Me.TextBox260.TabIndex = 1269
        Me.TextBox260.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox261
        '
        Me.TextBox261.BackColor = System.Drawing.Color.White
        Me.TextBox261.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox261.ForeColor = System.Drawing.Color.Black
        Me.TextBox261.Location = New System.Drawing.Point(977, 630)
        Me.TextBox261.Name = "TextBox261"
        Me.TextBox261.Size = New System.Drawing.Size(80, 22)
        Me.TextBox261.TabIndex = 1268
        Me.TextBox261.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox262
        '
        Me.TextBox262.BackColor = System.Drawing.Color.White
        Me.TextBox262.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox262.ForeColor = System.Drawing.Color.Black
        Me.TextBox262.Location = New System.Drawing.Point(889, 630)
        Me.TextBox262.Name = "TextBox262"
        Me.TextBox262.Size = New System.Drawing.Size(80, 22)
        Me.TextBox262.TabIndex = 1267
        Me.TextBox262.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox263
        '
        Me.TextBox263.BackColor = System.Drawing.Color.White
        Me.TextBox263.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox263.ForeColor = System.Drawing.Color.Black
        Me.TextBox263.Location = New System.Drawing.Point(801, 630)
        Me.TextBox263.Name = "TextBox263"
        Me.TextBox263.Size = New System.Drawing.Size(80, 22)
        Me.TextBox263.TabIndex = 1266
        Me.TextBox263.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox264
        '
        Me.TextBox264.BackColor = System.Drawing.Color.White
        Me.TextBox264.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox264.ForeColor = System.Drawing.Color.Black
        Me.TextBox264.Location = New System.Drawing.Point(713, 630)
        Me.TextBox264.Name = "TextBox264"
        Me.TextBox264.Size = New System.Drawing.Size(80, 22)
        Me.TextBox264.TabIndex = 1265
        Me.TextBox264.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()

    End Sub
End Class
End Namespace
