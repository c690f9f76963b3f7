Partial Class PR_943_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TextBox459 = New System.Windows.Forms.TextBox
        Me.TextBox458 = New System.Windows.Forms.TextBox
        Me.TextBox457 = New System.Windows.Forms.TextBox
        Me.TextBox456 = New System.Windows.Forms.TextBox
        Me.TextBox455 = New System.Windows.Forms.TextBox
        Me.TextBox453 = New System.Windows.Forms.TextBox
        Me.TextBox451 = New System.Windows.Forms.TextBox
        Me.TextBox445 = New System.Windows.Forms.TextBox
        Me.TextBox444 = New System.Windows.Forms.TextBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.C1PictureBox1 = New C1.Win.C1Input.C1PictureBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TextBox465 = New System.Windows.Forms.TextBox
        Me.TextBox463 = New System.Windows.Forms.TextBox
        Me.TextBox461 = New System.Windows.Forms.TextBox
        Me.TextBox460 = New System.Windows.Forms.TextBox
        Me.TextBox447 = New System.Windows.Forms.TextBox
        Me.TextBox446 = New System.Windows.Forms.TextBox
        Me.TextBox47 = New System.Windows.Forms.TextBox
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.C1PictureBox2 = New C1.Win.C1Input.C1PictureBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TextBox472 = New System.Windows.Forms.TextBox
        Me.TextBox471 = New System.Windows.Forms.TextBox
        Me.TextBox470 = New System.Windows.Forms.TextBox
        Me.TextBox469 = New System.Windows.Forms.TextBox
        Me.TextBox468 = New System.Windows.Forms.TextBox
        Me.TextBox450 = New System.Windows.Forms.TextBox
        Me.TextBox443 = New System.Windows.Forms.TextBox
        Me.TextBox442 = New System.Windows.Forms.TextBox
        Me.TextBox441 = New System.Windows.Forms.TextBox
        Me.TextBox46 = New System.Windows.Forms.TextBox
        Me.TextBox45 = New System.Windows.Forms.TextBox
        Me.TextBox44 = New System.Windows.Forms.TextBox
        Me.TextBox43 = New System.Windows.Forms.TextBox
        Me.TextBox42 = New System.Windows.Forms.TextBox
        Me.TextBox41 = New System.Windows.Forms.TextBox
        Me.TextBox40 = New System.Windows.Forms.TextBox
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.TextBox35 = New System.Windows.Forms.TextBox
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.C1PictureBox3 = New C1.Win.C1Input.C1PictureBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.TextBox154 = New System.Windows.Forms.TextBox
        Me.TextBox155 = New System.Windows.Forms.TextBox
        Me.TextBox156 = New System.Windows.Forms.TextBox
        Me.TextBox157 = New System.Windows.Forms.TextBox
        Me.TextBox158 = New System.Windows.Forms.TextBox
        Me.TextBox159 = New System.Windows.Forms.TextBox
        Me.TextBox160 = New System.Windows.Forms.TextBox
        Me.TextBox153 = New System.Windows.Forms.TextBox
        Me.C1PictureBox4 = New C1.Win.C1Input.C1PictureBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.TextBox433 = New System.Windows.Forms.TextBox
        Me.TextBox432 = New System.Windows.Forms.TextBox
        Me.TextBox431 = New System.Windows.Forms.TextBox
        Me.TextBox430 = New System.Windows.Forms.TextBox
        Me.TextBox429 = New System.Windows.Forms.TextBox
        Me.TextBox428 = New System.Windows.Forms.TextBox
        Me.TextBox229 = New System.Windows.Forms.TextBox
        Me.TextBox230 = New System.Windows.Forms.TextBox
        Me.TextBox231 = New System.Windows.Forms.TextBox
        Me.TextBox232 = New System.Windows.Forms.TextBox
        Me.TextBox233 = New System.Windows.Forms.TextBox
        Me.TextBox234 = New System.Windows.Forms.TextBox
        Me.TextBox235 = New System.Windows.Forms.TextBox
        Me.TextBox236 = New System.Windows.Forms.TextBox
        Me.TextBox237 = New System.Windows.Forms.TextBox
        Me.TextBox238 = New System.Windows.Forms.TextBox
        Me.TextBox239 = New System.Windows.Forms.TextBox
        Me.TextBox240 = New System.Windows.Forms.TextBox
        Me.TextBox241 = New System.Windows.Forms.TextBox
        Me.TextBox242 = New System.Windows.Forms.TextBox
        Me.TextBox243 = New System.Windows.Forms.TextBox
        Me.TextBox214 = New System.Windows.Forms.TextBox
        Me.TextBox215 = New System.Windows.Forms.TextBox
        Me.TextBox216 = New System.Windows.Forms.TextBox
        Me.TextBox217 = New System.Windows.Forms.TextBox
        Me.TextBox218 = New System.Windows.Forms.TextBox
        Me.TextBox219 = New System.Windows.Forms.TextBox
        Me.TextBox220 = New System.Windows.Forms.TextBox
        Me.TextBox221 = New System.Windows.Forms.TextBox
        Me.TextBox222 = New System.Windows.Forms.TextBox
        Me.TextBox223 = New System.Windows.Forms.TextBox
        Me.TextBox224 = New System.Windows.Forms.TextBox
        Me.TextBox225 = New System.Windows.Forms.TextBox
        Me.TextBox226 = New System.Windows.Forms.TextBox
        Me.TextBox227 = New System.Windows.Forms.TextBox
        Me.TextBox228 = New System.Windows.Forms.TextBox
        Me.TextBox198 = New System.Windows.Forms.TextBox
        Me.TextBox199 = New System.Windows.Forms.TextBox
        Me.TextBox200 = New System.Windows.Forms.TextBox
        Me.TextBox201 = New System.Windows.Forms.TextBox
        Me.TextBox202 = New System.Windows.Forms.TextBox
        Me.TextBox203 = New System.Windows.Forms.TextBox
        Me.TextBox204 = New System.Windows.Forms.TextBox
        Me.TextBox205 = New System.Windows.Forms.TextBox
        Me.TextBox206 = New System.Windows.Forms.TextBox
        Me.TextBox207 = New System.Windows.Forms.TextBox
        Me.TextBox208 = New System.Windows.Forms.TextBox
        Me.TextBox209 = New System.Windows.Forms.TextBox
        Me.TextBox210 = New System.Windows.Forms.TextBox
        Me.TextBox211 = New System.Windows.Forms.TextBox
        Me.TextBox212 = New System.Windows.Forms.TextBox
        Me.TextBox213 = New System.Windows.Forms.TextBox
        Me.TextBox183 = New System.Windows.Forms.TextBox
        Me.TextBox184 = New System.Windows.Forms.TextBox
        Me.TextBox185 = New System.Windows.Forms.TextBox
        Me.TextBox186 = New System.Windows.Forms.TextBox
        Me.TextBox187 = New System.Windows.Forms.TextBox
        Me.TextBox188 = New System.Windows.Forms.TextBox
        Me.TextBox189 = New System.Windows.Forms.TextBox
        Me.TextBox190 = New System.Windows.Forms.TextBox
        Me.TextBox191 = New System.Windows.Forms.TextBox
        Me.TextBox192 = New System.Windows.Forms.TextBox
        Me.TextBox193 = New System.Windows.Forms.TextBox
        Me.TextBox194 = New System.Windows.Forms.TextBox
        Me.TextBox195 = New System.Windows.Forms.TextBox
        Me.TextBox196 = New System.Windows.Forms.TextBox
        Me.TextBox197 = New System.Windows.Forms.TextBox
        Me.TextBox168 = New System.Windows.Forms.TextBox
        Me.TextBox169 = New System.Windows.Forms.TextBox
        Me.TextBox170 = New System.Windows.Forms.TextBox
        Me.TextBox171 = New System.Windows.Forms.TextBox
        Me.TextBox172 = New System.Windows.Forms.TextBox
        Me.TextBox173 = New System.Windows.Forms.TextBox
        Me.TextBox174 = New System.Windows.Forms.TextBox
        Me.TextBox175 = New System.Windows.Forms.TextBox
        Me.TextBox176 = New System.Windows.Forms.TextBox
        Me.TextBox177 = New System.Windows.Forms.TextBox
        Me.TextBox178 = New System.Windows.Forms.TextBox
        Me.TextBox179 = New System.Windows.Forms.TextBox
        Me.TextBox180 = New System.Windows.Forms.TextBox
        Me.TextBox181 = New System.Windows.Forms.TextBox
        Me.TextBox182 = New System.Windows.Forms.TextBox
        Me.TextBox145 = New System.Windows.Forms.TextBox
        Me.TextBox146 = New System.Windows.Forms.TextBox
        Me.TextBox147 = New System.Windows.Forms.TextBox
        Me.TextBox148 = New System.Windows.Forms.TextBox
        Me.TextBox149 = New System.Windows.Forms.TextBox
        Me.TextBox150 = New System.Windows.Forms.TextBox
        Me.TextBox151 = New System.Windows.Forms.TextBox
        Me.TextBox152 = New System.Windows.Forms.TextBox
        Me.TextBox161 = New System.Windows.Forms.TextBox
        Me.TextBox162 = New System.Windows.Forms.TextBox
        Me.TextBox163 = New System.Windows.Forms.TextBox
        Me.TextBox164 = New System.Windows.Forms.TextBox
        Me.TextBox165 = New System.Windows.Forms.TextBox
        Me.TextBox166 = New System.Windows.Forms.TextBox
        Me.TextBox167 = New System.Windows.Forms.TextBox
        Me.TextBox129 = New System.Windows.Forms.TextBox
        Me.TextBox130 = New System.Windows.Forms.TextBox
        Me.TextBox131 = New System.Windows.Forms.TextBox
        Me.TextBox132 = New System.Windows.Forms.TextBox
        Me.TextBox133 = New System.Windows.Forms.TextBox
        Me.TextBox134 = New System.Windows.Forms.TextBox
        Me.TextBox135 = New System.Windows.Forms.TextBox
        Me.TextBox136 = New System.Windows.Forms.TextBox
        Me.TextBox137 = New System.Windows.Forms.TextBox
        Me.TextBox138 = New System.Windows.Forms.TextBox
        Me.TextBox139 = New System.Windows.Forms.TextBox
        Me.TextBox140 = New System.Windows.Forms.TextBox
        Me.TextBox141 = New System.Windows.Forms.TextBox
        Me.TextBox142 = New System.Windows.Forms.TextBox
        Me.TextBox143 = New System.Windows.Forms.TextBox
        Me.TextBox144 = New System.Windows.Forms.TextBox
        Me.TextBox114 = New System.Windows.Forms.TextBox
        Me.TextBox115 = New System.Windows.Forms.TextBox
        Me.TextBox116 = New System.Windows.Forms.TextBox
        Me.TextBox117 = New System.Windows.Forms.TextBox
        Me.TextBox118 = New System.Windows.Forms.TextBox
        Me.TextBox119 = New System.Windows.Forms.TextBox
        Me.TextBox120 = New System.Windows.Forms.TextBox
        Me.TextBox121 = New System.Windows.Forms.TextBox
        Me.TextBox122 = New System.Windows.Forms.TextBox
        Me.TextBox123 = New System.Windows.Forms.TextBox
        Me.TextBox124 = New System.Windows.Forms.TextBox
        Me.TextBox125 = New System.Windows.Forms.TextBox
        Me.TextBox126 = New System.Windows.Forms.TextBox
        Me.TextBox127 = New System.Windows.Forms.TextBox
        Me.TextBox128 = New System.Windows.Forms.TextBox
        Me.TextBox100 = New System.Windows.Forms.TextBox
        Me.TextBox101 = New System.Windows.Forms.TextBox
        Me.TextBox102 = New System.Windows.Forms.TextBox
        Me.TextBox103 = New System.Windows.Forms.TextBox
        Me.TextBox104 = New System.Windows.Forms.TextBox
        Me.TextBox105 = New System.Windows.Forms.TextBox
        Me.TextBox106 = New System.Windows.Forms.TextBox
        Me.TextBox107 = New System.Windows.Forms.TextBox
        Me.TextBox108 = New System.Windows.Forms.TextBox
        Me.TextBox109 = New System.Windows.Forms.TextBox
        Me.TextBox110 = New System.Windows.Forms.TextBox
        Me.TextBox111 = New System.Windows.Forms.TextBox
        Me.TextBox112 = New System.Windows.Forms.TextBox
        Me.TextBox113 = New System.Windows.Forms.TextBox
        Me.TextBox85 = New System.Windows.Forms.TextBox
        Me.TextBox86 = New System.Windows.Forms.TextBox
        Me.TextBox87 = New System.Windows.Forms.TextBox
        Me.TextBox88 = New System.Windows.Forms.TextBox
        Me.TextBox89 = New System.Windows.Forms.TextBox
        Me.TextBox90 = New System.Windows.Forms.TextBox
        Me.TextBox91 = New System.Windows.Forms.TextBox
        Me.TextBox92 = New System.Windows.Forms.TextBox
        Me.TextBox93 = New System.Windows.Forms.TextBox
        Me.TextBox94 = New System.Windows.Forms.TextBox
        Me.TextBox95 = New System.Windows.Forms.TextBox
        Me.TextBox96 = New System.Windows.Forms.TextBox
        Me.TextBox97 = New System.Windows.Forms.TextBox
        Me.TextBox98 = New System.Windows.Forms.TextBox
        Me.TextBox99 = New System.Windows.Forms.TextBox
        Me.TextBox84 = New System.Windows.Forms.TextBox
        Me.TextBox69 = New System.Windows.Forms.TextBox
        Me.TextBox70 = New System.Windows.Forms.TextBox
        Me.TextBox71 = New System.Windows.Forms.TextBox
        Me.TextBox72 = New System.Windows.Forms.TextBox
        Me.TextBox73 = New System.Windows.Forms.TextBox
        Me.TextBox74 = New System.Windows.Forms.TextBox
        Me.TextBox75 = New System.Windows.Forms.TextBox
        Me.TextBox76 = New System.Windows.Forms.TextBox
        Me.TextBox77 = New System.Windows.Forms.TextBox
        Me.TextBox78 = New System.Windows.Forms.TextBox
        Me.TextBox79 = New System.Windows.Forms.TextBox
        Me.TextBox80 = New System.Windows.Forms.TextBox
        Me.TextBox81 = New System.Windows.Forms.TextBox
        Me.TextBox82 = New System.Windows.Forms.TextBox
        Me.TextBox83 = New System.Windows.Forms.TextBox
        Me.TextBox68 = New System.Windows.Forms.TextBox
        Me.TextBox67 = New System.Windows.Forms.TextBox
        Me.TextBox66 = New System.Windows.Forms.TextBox
        Me.TextBox65 = New System.Windows.Forms.TextBox
        Me.TextBox64 = New System.Windows.Forms.TextBox
        Me.TextBox63 = New System.Windows.Forms.TextBox
        Me.TextBox62 = New System.Windows.Forms.TextBox
        Me.TextBox61 = New System.Windows.Forms.TextBox
        Me.TextBox60 = New System.Windows.Forms.TextBox
        Me.TextBox59 = New System.Windows.Forms.TextBox
        Me.TextBox58 = New System.Windows.Forms.TextBox
        Me.TextBox57 = New System.Windows.Forms.TextBox
        Me.TextBox56 = New System.Windows.Forms.TextBox
        Me.TextBox55 = New System.Windows.Forms.TextBox
        Me.TextBox54 = New System.Windows.Forms.TextBox
        Me.TextBox53 = New System.Windows.Forms.TextBox
        Me.TextBox52 = New System.Windows.Forms.TextBox
        Me.TextBox51 = New System.Windows.Forms.TextBox
        Me.TextBox50 = New System.Windows.Forms.TextBox
        Me.TextBox49 = New System.Windows.Forms.TextBox
        Me.TextBox48 = New System.Windows.Forms.TextBox
        Me.C1PictureBox5 = New C1.Win.C1Input.C1PictureBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.TextBox440 = New System.Windows.Forms.TextBox
        Me.TextBox439 = New System.Windows.Forms.TextBox
        Me.TextBox438 = New System.Windows.Forms.TextBox
        Me.TextBox437 = New System.Windows.Forms.TextBox
        Me.TextBox436 = New System.Windows.Forms.TextBox
        Me.TextBox435 = New System.Windows.Forms.TextBox
        Me.TextBox434 = New System.Windows.Forms.TextBox
        Me.TextBox397 = New System.Windows.Forms.TextBox
        Me.TextBox413 = New System.Windows.Forms.TextBox
        Me.TextBox414 = New System.Windows.Forms.TextBox
        Me.TextBox415 = New System.Windows.Forms.TextBox
        Me.TextBox416 = New System.Windows.Forms.TextBox
        Me.TextBox417 = New System.Windows.Forms.TextBox
        Me.TextBox418 = New System.Windows.Forms.TextBox
        Me.TextBox419 = New System.Windows.Forms.TextBox
        Me.TextBox420 = New System.Windows.Forms.TextBox
        Me.TextBox421 = New System.Windows.Forms.TextBox
        Me.TextBox422 = New System.Windows.Forms.TextBox
        Me.TextBox423 = New System.Windows.Forms.TextBox
        Me.TextBox424 = New System.Windows.Forms.TextBox
        Me.TextBox425 = New System.Windows.Forms.TextBox
        Me.TextBox426 = New System.Windows.Forms.TextBox
        Me.TextBox427 = New System.Windows.Forms.TextBox
        Me.TextBox398 = New System.Windows.Forms.TextBox
        Me.TextBox399 = New System.Windows.Forms.TextBox
        Me.TextBox400 = New System.Windows.Forms.TextBox
        Me.TextBox401 = New System.Windows.Forms.TextBox
        Me.TextBox402 = New System.Windows.Forms.TextBox
        Me.TextBox403 = New System.Windows.Forms.TextBox
        Me.TextBox404 = New System.Windows.Forms.TextBox
        Me.TextBox405 = New System.Windows.Forms.TextBox
        Me.TextBox406 = New System.Windows.Forms.TextBox
        Me.TextBox407 = New System.Windows.Forms.TextBox
        Me.TextBox408 = New System.Windows.Forms.TextBox
        Me.TextBox409 = New System.Windows.Forms.TextBox
        Me.TextBox410 = New System.Windows.Forms.TextBox
        Me.TextBox411 = New System.Windows.Forms.TextBox
        Me.TextBox412 = New System.Windows.Forms.TextBox
        Me.TextBox382 = New System.Windows.Forms.TextBox
        Me.TextBox383 = New System.Windows.Forms.TextBox
        Me.TextBox384 = New System.Windows.Forms.TextBox
        Me.TextBox385 = New System.Windows.Forms.TextBox
        Me.TextBox386 = New System.Windows.Forms.TextBox
        Me.TextBox387 = New System.Windows.Forms.TextBox
        Me.TextBox388 = New System.Windows.Forms.TextBox
        Me.TextBox389 = New System.Windows.Forms.TextBox
        Me.TextBox390 = New System.Windows.Forms.TextBox
        Me.TextBox391 = New System.Windows.Forms.TextBox
        Me.TextBox392 = New System.Windows.Forms.TextBox
        Me.TextBox393 = New System.Windows.Forms.TextBox
        Me.TextBox394 = New System.Windows.Forms.TextBox
        Me.TextBox395 = New System.Windows.Forms.TextBox
        Me.TextBox396 = New System.Windows.Forms.TextBox
        Me.TextBox367 = New System.Windows.Forms.TextBox
        Me.TextBox368 = New System.Windows.Forms.TextBox
        Me.TextBox369 = New System.Windows.Forms.TextBox
        Me.TextBox370 = New System.Windows.Forms.TextBox
        Me.TextBox371 = New System.Windows.Forms.TextBox
        Me.TextBox372 = New System.Windows.Forms.TextBox
        Me.TextBox373 = New System.Windows.Forms.TextBox
        Me.TextBox374 = New System.Windows.Forms.TextBox
        Me.TextBox375 = New System.Windows.Forms.TextBox
        Me.TextBox376 = New System.Windows.Forms.TextBox
        Me.TextBox377 = New System.Windows.Forms.TextBox
        Me.TextBox378 = New System.Windows.Forms.TextBox
        Me.TextBox379 = New System.Windows.Forms.TextBox
        Me.TextBox380 = New System.Windows.Forms.TextBox
        Me.TextBox381 = New System.Windows.Forms.TextBox
        Me.TextBox351 = New System.Windows.Forms.TextBox
        Me.TextBox352 = New System.Windows.Forms.TextBox
        Me.TextBox353 = New System.Windows.Forms.TextBox
        Me.TextBox354 = New System.Windows.Forms.TextBox
        Me.TextBox355 = New System.Windows.Forms.TextBox
        Me.TextBox356 = New System.Windows.Forms.TextBox
        Me.TextBox357 = New System.Windows.Forms.TextBox
        Me.TextBox358 = New System.Windows.Forms.TextBox
        Me.TextBox359 = New System.Windows.Forms.TextBox
        Me.TextBox360 = New System.Windows.Forms.TextBox
        Me.TextBox361 = New System.Windows.Forms.TextBox
        Me.TextBox362 = New System.Windows.Forms.TextBox
        Me.TextBox363 = New System.Windows.Forms.TextBox
        Me.TextBox364 = New System.Windows.Forms.TextBox
        Me.TextBox365 = New System.Windows.Forms.TextBox
        Me.TextBox366 = New System.Windows.Forms.TextBox
        Me.TextBox336 = New System.Windows.Forms.TextBox
        Me.TextBox337 = New System.Windows.Forms.TextBox
        Me.TextBox338 = New System.Windows.Forms.TextBox
        Me.TextBox339 = New System.Windows.Forms.TextBox
        Me.TextBox340 = New System.Windows.Forms.TextBox
        Me.TextBox341 = New System.Windows.Forms.TextBox
        Me.TextBox342 = New System.Windows.Forms.TextBox
        Me.TextBox343 = New System.Windows.Forms.TextBox
        Me.TextBox344 = New System.Windows.Forms.TextBox
        Me.TextBox345 = New System.Windows.Forms.TextBox
        Me.TextBox346 = New System.Windows.Forms.TextBox
        Me.TextBox347 = New System.Windows.Forms.TextBox
        Me.TextBox348 = New System.Windows.Forms.TextBox
        Me.TextBox349 = New System.Windows.Forms.TextBox
        Me.TextBox350 = New System.Windows.Forms.TextBox
        Me.TextBox321 = New System.Windows.Forms.TextBox
        Me.TextBox322 = New System.Windows.Forms.TextBox
        Me.TextBox323 = New System.Windows.Forms.TextBox
        Me.TextBox324 = New System.Windows.Forms.TextBox
        Me.TextBox325 = New System.Windows.Forms.TextBox
        Me.TextBox326 = New System.Windows.Forms.TextBox
        Me.TextBox327 = New System.Windows.Forms.TextBox
        Me.TextBox328 = New System.Windows.Forms.TextBox
        Me.TextBox329 = New System.Windows.Forms.TextBox
        Me.TextBox330 = New System.Windows.Forms.TextBox
        Me.TextBox331 = New System.Windows.Forms.TextBox
        Me.TextBox332 = New System.Windows.Forms.TextBox
        Me.TextBox333 = New System.Windows.Forms.TextBox
        Me.TextBox334 = New System.Windows.Forms.TextBox
        Me.TextBox335 = New System.Windows.Forms.TextBox
        Me.TextBox306 = New System.Windows.Forms.TextBox
        Me.TextBox307 = New System.Windows.Forms.TextBox
        Me.TextBox308 = New System.Windows.Forms.TextBox
        Me.TextBox309 = New System.Windows.Forms.TextBox
        Me.TextBox310 = New System.Windows.Forms.TextBox
        Me.TextBox311 = New System.Windows.Forms.TextBox
        Me.TextBox312 = New System.Windows.Forms.TextBox
        Me.TextBox313 = New System.Windows.Forms.TextBox
        Me.TextBox314 = New System.Windows.Forms.TextBox
        Me.TextBox315 = New System.Windows.Forms.TextBox
        Me.TextBox316 = New System.Windows.Forms.TextBox
        Me.TextBox317 = New System.Windows.Forms.TextBox
        Me.TextBox318 = New System.Windows.Forms.TextBox
        Me.TextBox319 = New System.Windows.Forms.TextBox
        Me.TextBox320 = New System.Windows.Forms.TextBox
        Me.TextBox290 = New System.Windows.Forms.TextBox
        Me.TextBox291 = New System.Windows.Forms.TextBox
        Me.TextBox292 = New System.Windows.Forms.TextBox
        Me.TextBox293 = New System.Windows.Forms.TextBox
        Me.TextBox294 = New System.Windows.Forms.TextBox
        Me.TextBox295 = New System.Windows.Forms.TextBox
        Me.TextBox296 = New System.Windows.Forms.TextBox
        Me.TextBox297 = New System.Windows.Forms.TextBox
        Me.TextBox298 = New System.Windows.Forms.TextBox
        Me.TextBox299 = New System.Windows.Forms.TextBox
        Me.TextBox300 = New System.Windows.Forms.TextBox
        Me.TextBox301 = New System.Windows.Forms.TextBox
        Me.TextBox302 = New System.Windows.Forms.TextBox
        Me.TextBox303 = New System.Windows.Forms.TextBox
        Me.TextBox304 = New System.Windows.Forms.TextBox
        Me.TextBox305 = New System.Windows.Forms.TextBox
        Me.TextBox275 = New System.Windows.Forms.TextBox
        Me.TextBox276 = New System.Windows.Forms.TextBox
        Me.TextBox277 = New System.Windows.Forms.TextBox
        Me.TextBox278 = New System.Windows.Forms.TextBox
        Me.TextBox279 = New System.Windows.Forms.TextBox
        Me.TextBox280 = New System.Windows.Forms.TextBox
        Me.TextBox281 = New System.Windows.Forms.TextBox
        Me.TextBox282 = New System.Windows.Forms.TextBox
        Me.TextBox283 = New System.Windows.Forms.TextBox
        Me.TextBox284 = New System.Windows.Forms.TextBox
        Me.TextBox285 = New System.Windows.Forms.TextBox
        Me.TextBox286 = New System.Windows.Forms.TextBox
        Me.TextBox287 = New System.Windows.Forms.TextBox
        Me.TextBox288 = New System.Windows.Forms.TextBox
        Me.TextBox289 = New System.Windows.Forms.TextBox
        Me.TextBox259 = New System.Windows.Forms.TextBox
        Me.TextBox260 = New System.Windows.Forms.TextBox
        Me.TextBox261 = New System.Windows.Forms.TextBox
        Me.TextBox262 = New System.Windows.Forms.TextBox
        Me.TextBox263 = New System.Windows.Forms.TextBox
        Me.TextBox264 = New System.Windows.Forms.TextBox
        Me.TextBox265 = New System.Windows.Forms.TextBox
        Me.TextBox266 = New System.Windows.Forms.TextBox
        Me.TextBox267 = New System.Windows.Forms.TextBox
        Me.TextBox268 = New System.Windows.Forms.TextBox
        Me.TextBox269 = New System.Windows.Forms.TextBox
        Me.TextBox270 = New System.Windows.Forms.TextBox
        Me.TextBox271 = New System.Windows.Forms.TextBox
        Me.TextBox272 = New System.Windows.Forms.TextBox
        Me.TextBox273 = New System.Windows.Forms.TextBox
        Me.TextBox274 = New System.Windows.Forms.TextBox
        Me.TextBox244 = New System.Windows.Forms.TextBox
        Me.TextBox245 = New System.Windows.Forms.TextBox
        Me.TextBox246 = New System.Windows.Forms.TextBox
        Me.TextBox247 = New System.Windows.Forms.TextBox
        Me.TextBox248 = New System.Windows.Forms.TextBox
        Me.TextBox249 = New System.Windows.Forms.TextBox
        Me.TextBox250 = New System.Windows.Forms.TextBox
        Me.TextBox251 = New System.Windows.Forms.TextBox
        Me.TextBox252 = New System.Windows.Forms.TextBox
        Me.TextBox253 = New System.Windows.Forms.TextBox
        Me.TextBox254 = New System.Windows.Forms.TextBox
        Me.TextBox255 = New System.Windows.Forms.TextBox
        Me.TextBox256 = New System.Windows.Forms.TextBox
        Me.TextBox257 = New System.Windows.Forms.TextBox
        Me.TextBox258 = New System.Windows.Forms.TextBox
        Me.C1PictureBox6 = New C1.Win.C1Input.C1PictureBox
        Me.ActPrint = New C1.Win.C1Input.C1Button
        Me.ActCancel = New C1.Win.C1Input.C1Button
        Me.C1PdfDocument1 = New C1.C1Pdf.C1PdfDocument
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.C1PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.C1PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.C1PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.C1PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.C1PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.C1PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(688418), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SplitContainer1.Name = StringProtection.StringTable.GetString(688462)
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActPrint)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActCancel)
        Me.SplitContainer1.Size = New System.Drawing.Size(1012, 691)
        Me.SplitContainer1.SplitterDistance = 868
        Me.SplitContainer1.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(0, 3)
        Me.TabControl1.Name = StringProtection.StringTable.GetString(688496)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(868, 688)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = StringProtection.StringTable.GetString(688522)
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(860, 660)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = StringProtection.StringTable.GetString(688542)
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.TextBox459)
        Me.Panel1.Controls.Add(Me.TextBox458)
        Me.Panel1.Controls.Add(Me.TextBox457)
        Me.Panel1.Controls.Add(Me.TextBox456)
        Me.Panel1.Controls.Add(Me.TextBox455)
        Me.Panel1.Controls.Add(Me.TextBox453)
        Me.Panel1.Controls.Add(Me.TextBox451)
        Me.Panel1.Controls.Add(Me.TextBox445)
        Me.Panel1.Controls.Add(Me.TextBox444)
        Me.Panel1.Controls.Add(Me.CheckBox9)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.TextBox18)
        Me.Panel1.Controls.Add(Me.TextBox17)
        Me.Panel1.Controls.Add(Me.TextBox16)
        Me.Panel1.Controls.Add(Me.TextBox15)
        Me.Panel1.Controls.Add(Me.TextBox14)
        Me.Panel1.Controls.Add(Me.TextBox13)
        Me.Panel1.Controls.Add(Me.TextBox12)
        Me.Panel1.Controls.Add(Me.TextBox11)
        Me.Panel1.Controls.Add(Me.TextBox10)
        Me.Panel1.Controls.Add(Me.TextBox9)
        Me.Panel1.Controls.Add(Me.TextBox8)
        Me.Panel1.Controls.Add(Me.TextBox7)
        Me.Panel1.Controls.Add(Me.TextBox6)
        Me.Panel1.Controls.Add(Me.TextBox5)
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.C1PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = StringProtection.StringTable.GetString(688558)
        Me.Panel1.Size = New System.Drawing.Size(854, 654)
        Me.Panel1.TabIndex = 0
        '
        'TextBox459
        '
        Me.TextBox459.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox459.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(688574), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox459.ForeColor = System.Drawing.Color.Black
        Me.TextBox459.Location = New System.Drawing.Point(528, 416)
        Me.TextBox459.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox459.MaxLength = 20
        Me.TextBox459.Name = StringProtection.StringTable.GetString(688618)
        Me.TextBox459.Size = New System.Drawing.Size(120, 18)
        Me.TextBox459.TabIndex = 432
        Me.TextBox459.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox458
        '
        Me.TextBox458.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox458.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(688642), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox458.ForeColor = System.Drawing.Color.Black
        Me.TextBox458.Location = New System.Drawing.Point(528, 380)
        Me.TextBox458.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox458.MaxLength = 20
        Me.TextBox458.Name = StringProtection.StringTable.GetString(688686)
        Me.TextBox458.Size = New System.Drawing.Size(120, 18)
        Me.TextBox458.TabIndex = 431
        Me.TextBox458.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox457
        '
        Me.TextBox457.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox457.Enabled = False
        Me.TextBox457.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(688710), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox457.ForeColor = System.Drawing.Color.Black
        Me.TextBox457.Location = New System.Drawing.Point(680, 486)
        Me.TextBox457.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox457.MaxLength = 20
        Me.TextBox457.Name = StringProtection.StringTable.GetString(688754)
        Me.TextBox457.Size = New System.Drawing.Size(120, 18)
        Me.TextBox457.TabIndex = 430
        Me.TextBox457.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox456
        '
        Me.TextBox456.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox456.Enabled = False
        Me.TextBox456.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(688778), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox456.ForeColor = System.Drawing.Color.Black
        Me.TextBox456.Location = New System.Drawing.Point(680, 464)
        Me.TextBox456.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox456.MaxLength = 20
        Me.TextBox456.Name = StringProtection.StringTable.GetString(688822)
        Me.TextBox456.Size = New System.Drawing.Size(120, 18)
        Me.TextBox456.TabIndex = 429
        Me.TextBox456.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox455
        '
        Me.TextBox455.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox455.Enabled = False
        Me.TextBox455.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(688846), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox455.ForeColor = System.Drawing.Color.Black
        Me.TextBox455.Location = New System.Drawing.Point(680, 906)
        Me.TextBox455.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox455.MaxLength = 20
        Me.TextBox455.Name = StringProtection.StringTable.GetString(688890)
        Me.TextBox455.Size = New System.Drawing.Size(120, 18)
        Me.TextBox455.TabIndex = 428
        Me.TextBox455.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox453
        '
        Me.TextBox453.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox453.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(688914), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox453.ForeColor = System.Drawing.Color.Black
        Me.TextBox453.Location = New System.Drawing.Point(680, 802)
        Me.TextBox453.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox453.MaxLength = 20
        Me.TextBox453.Name = StringProtection.StringTable.GetString(688958)
        Me.TextBox453.Size = New System.Drawing.Size(120, 18)
        Me.TextBox453.TabIndex = 426
        Me.TextBox453.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox451
        '
        Me.TextBox451.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox451.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(688982), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox451.ForeColor = System.Drawing.Color.Black
        Me.TextBox451.Location = New System.Drawing.Point(680, 744)
        Me.TextBox451.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox451.MaxLength = 20
        Me.TextBox451.Name = StringProtection.StringTable.GetString(689026)
        Me.TextBox451.Size = New System.Drawing.Size(120, 18)
        Me.TextBox451.TabIndex = 424
        Me.TextBox451.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox445
        '
        Me.TextBox445.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox445.Enabled = False
        Me.TextBox445.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(689050), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox445.ForeColor = System.Drawing.Color.Black
        Me.TextBox445.Location = New System.Drawing.Point(680, 880)
        Me.TextBox445.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox445.MaxLength = 20
        Me.TextBox445.Name = StringProtection.StringTable.GetString(689094)
        Me.TextBox445.Size = New System.Drawing.Size(120, 18)
        Me.TextBox445.TabIndex = 423
        Me.TextBox445.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox444
        '
        Me.TextBox444.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox444.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(689118), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox444.ForeColor = System.Drawing.Color.Black
        Me.TextBox444.Location = New System.Drawing.Point(680, 718)
        Me.TextBox444.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox444.MaxLength = 20
        Me.TextBox444.Name = StringProtection.StringTable.GetString(689162)
        Me.TextBox444.Size = New System.Drawing.Size(120, 18)
        Me.TextBox444.TabIndex = 422
        Me.TextBox444.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox9.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(689186), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox9.Location = New System.Drawing.Point(774, 214)
        Me.CheckBox9.Name = StringProtection.StringTable.GetString(689230)
        Me.CheckBox9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox9.TabIndex = 421
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Enabled = False
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(572, 4)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox1.Name = StringProtection.StringTable.GetString(689252)
        Me.ComboBox1.Size = New System.Drawing.Size(228, 23)
        Me.ComboBox1.TabIndex = 400
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox18.Enabled = False
        Me.TextBox18.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(689274), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox18.ForeColor = System.Drawing.Color.Black
        Me.TextBox18.Location = New System.Drawing.Point(680, 692)
        Me.TextBox18.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox18.MaxLength = 20
        Me.TextBox18.Name = StringProtection.StringTable.GetString(689318)
        Me.TextBox18.Size = New System.Drawing.Size(120, 18)
        Me.TextBox18.TabIndex = 419
        Me.TextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox17.Enabled = False
        Me.TextBox17.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(689340), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox17.ForeColor = System.Drawing.Color.Black
        Me.TextBox17.Location = New System.Drawing.Point(680, 666)
        Me.TextBox17.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox17.MaxLength = 20
        Me.TextBox17.Name = StringProtection.StringTable.GetString(689384)
        Me.TextBox17.Size = New System.Drawing.Size(120, 18)
        Me.TextBox17.TabIndex = 418
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox16.Enabled = False
        Me.TextBox16.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(689406), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox16.ForeColor = System.Drawing.Color.Black
        Me.TextBox16.Location = New System.Drawing.Point(680, 640)
        Me.TextBox16.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox16.MaxLength = 20
        Me.TextBox16.Name = StringProtection.StringTable.GetString(689450)
        Me.TextBox16.Size = New System.Drawing.Size(120, 18)
        Me.TextBox16.TabIndex = 417
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox15.Enabled = False
        Me.TextBox15.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(689472), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox15.ForeColor = System.Drawing.Color.Black
        Me.TextBox15.Location = New System.Drawing.Point(680, 614)
        Me.TextBox15.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox15.MaxLength = 20
        Me.TextBox15.Name = StringProtection.StringTable.GetString(689516)
        Me.TextBox15.Size = New System.Drawing.Size(120, 18)
        Me.TextBox15.TabIndex = 416
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox14.Enabled = False
        Me.TextBox14.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(689538), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox14.ForeColor = System.Drawing.Color.Black
        Me.TextBox14.Location = New System.Drawing.Point(680, 588)
        Me.TextBox14.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox14.MaxLength = 20
        Me.TextBox14.Name = StringProtection.StringTable.GetString(689582)
        Me.TextBox14.Size = New System.Drawing.Size(120, 18)
        Me.TextBox14.TabIndex = 415
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox13.Enabled = False
        Me.TextBox13.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(689604), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.ForeColor = System.Drawing.Color.Black
        Me.TextBox13.Location = New System.Drawing.Point(528, 564)
        Me.TextBox13.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox13.MaxLength = 20
        Me.TextBox13.Name = StringProtection.StringTable.GetString(689648)
        Me.TextBox13.Size = New System.Drawing.Size(122, 18)
        Me.TextBox13.TabIndex = 414
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox12.Enabled = False
        Me.TextBox12.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(689670), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.ForeColor = System.Drawing.Color.Black
        Me.TextBox12.Location = New System.Drawing.Point(680, 538)
        Me.TextBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox12.MaxLength = 20
        Me.TextBox12.Name = StringProtection.StringTable.GetString(689714)
        Me.TextBox12.Size = New System.Drawing.Size(120, 18)
        Me.TextBox12.TabIndex = 413
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox11.Enabled = False
        Me.TextBox11.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(689736), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.ForeColor = System.Drawing.Color.Black
        Me.TextBox11.Location = New System.Drawing.Point(528, 516)
        Me.TextBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox11.MaxLength = 20
        Me.TextBox11.Name = StringProtection.StringTable.GetString(689780)
        Me.TextBox11.Size = New System.Drawing.Size(122, 18)
        Me.TextBox11.TabIndex = 412
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox10.Enabled = False
        Me.TextBox10.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(689802), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.ForeColor = System.Drawing.Color.Black
        Me.TextBox10.Location = New System.Drawing.Point(680, 438)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox10.MaxLength = 20
        Me.TextBox10.Name = StringProtection.StringTable.GetString(689846)
        Me.TextBox10.Size = New System.Drawing.Size(120, 18)
        Me.TextBox10.TabIndex = 411
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox9.Enabled = False
        Me.TextBox9.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(689868), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.ForeColor = System.Drawing.Color.Black
        Me.TextBox9.Location = New System.Drawing.Point(528, 338)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox9.MaxLength = 20
        Me.TextBox9.Name = StringProtection.StringTable.GetString(689912)
        Me.TextBox9.Size = New System.Drawing.Size(122, 18)
        Me.TextBox9.TabIndex = 410
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox8.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(689932), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.ForeColor = System.Drawing.Color.Black
        Me.TextBox8.Location = New System.Drawing.Point(680, 296)
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox8.MaxLength = 20
        Me.TextBox8.Name = StringProtection.StringTable.GetString(689976)
        Me.TextBox8.Size = New System.Drawing.Size(120, 18)
        Me.TextBox8.TabIndex = 409
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox7.Enabled = False
        Me.TextBox7.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(689996), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.ForeColor = System.Drawing.Color.Black
        Me.TextBox7.Location = New System.Drawing.Point(498, 242)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox7.MaxLength = 0
        Me.TextBox7.Name = StringProtection.StringTable.GetString(690040)
        Call Me.InitializeComponentPart2()
        Call Me.InitializeComponentPart3()
        Call Me.InitializeComponentPart4()
        Call Me.InitializeComponentPart5()
        Call Me.InitializeComponentPart6()
        Call Me.InitializeComponentPart7()
        Call Me.InitializeComponentPart8()
        Call Me.InitializeComponentPart9()
        Call Me.InitializeComponentPart10()
    End Sub
End Class
