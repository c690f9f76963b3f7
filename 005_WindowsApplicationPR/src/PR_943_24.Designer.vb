Partial Class PR_943_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.TextBox443 = New System.Windows.Forms.TextBox
        Me.TextBox442 = New System.Windows.Forms.TextBox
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
        Me.TextBox460 = New System.Windows.Forms.TextBox
        Me.TextBox47 = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.TextBox455 = New System.Windows.Forms.TextBox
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
        Me.SplitContainer1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SplitContainer1.Name = "SplitContainer1"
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
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(0, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(868, 688)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(860, 660)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Page 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.TextBox33)
        Me.Panel1.Controls.Add(Me.TextBox32)
        Me.Panel1.Controls.Add(Me.TextBox31)
        Me.Panel1.Controls.Add(Me.TextBox30)
        Me.Panel1.Controls.Add(Me.TextBox29)
        Me.Panel1.Controls.Add(Me.TextBox28)
        Me.Panel1.Controls.Add(Me.TextBox27)
        Me.Panel1.Controls.Add(Me.TextBox26)
        Me.Panel1.Controls.Add(Me.TextBox25)
        Me.Panel1.Controls.Add(Me.TextBox24)
        Me.Panel1.Controls.Add(Me.TextBox23)
        Me.Panel1.Controls.Add(Me.TextBox22)
        Me.Panel1.Controls.Add(Me.TextBox21)
        Me.Panel1.Controls.Add(Me.CheckBox5)
        Me.Panel1.Controls.Add(Me.CheckBox4)
        Me.Panel1.Controls.Add(Me.CheckBox7)
        Me.Panel1.Controls.Add(Me.CheckBox6)
        Me.Panel1.Controls.Add(Me.TextBox443)
        Me.Panel1.Controls.Add(Me.TextBox442)
        Me.Panel1.Controls.Add(Me.TextBox46)
        Me.Panel1.Controls.Add(Me.TextBox45)
        Me.Panel1.Controls.Add(Me.TextBox44)
        Me.Panel1.Controls.Add(Me.TextBox43)
        Me.Panel1.Controls.Add(Me.TextBox42)
        Me.Panel1.Controls.Add(Me.TextBox41)
        Me.Panel1.Controls.Add(Me.TextBox40)
        Me.Panel1.Controls.Add(Me.TextBox39)
        Me.Panel1.Controls.Add(Me.TextBox38)
        Me.Panel1.Controls.Add(Me.TextBox37)
        Me.Panel1.Controls.Add(Me.TextBox36)
        Me.Panel1.Controls.Add(Me.TextBox35)
        Me.Panel1.Controls.Add(Me.TextBox34)
        Me.Panel1.Controls.Add(Me.CheckBox8)
        Me.Panel1.Controls.Add(Me.TextBox460)
        Me.Panel1.Controls.Add(Me.TextBox47)
        Me.Panel1.Controls.Add(Me.TextBox20)
        Me.Panel1.Controls.Add(Me.CheckBox3)
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Controls.Add(Me.TextBox455)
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
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(854, 654)
        Me.Panel1.TabIndex = 0
        '
        'TextBox33
        '
        Me.TextBox33.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox33.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox33.ForeColor = System.Drawing.Color.Black
        Me.TextBox33.Location = New System.Drawing.Point(675, 724)
        Me.TextBox33.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox33.MaxLength = 20
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(120, 18)
        Me.TextBox33.TabIndex = 491
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox32
        '
        Me.TextBox32.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox32.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox32.ForeColor = System.Drawing.Color.Black
        Me.TextBox32.Location = New System.Drawing.Point(675, 674)
        Me.TextBox32.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox32.MaxLength = 20
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(120, 18)
        Me.TextBox32.TabIndex = 490
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox31
        '
        Me.TextBox31.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox31.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox31.ForeColor = System.Drawing.Color.Black
        Me.TextBox31.Location = New System.Drawing.Point(675, 658)
        Me.TextBox31.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox31.MaxLength = 20
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(120, 18)
        Me.TextBox31.TabIndex = 489
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox30
        '
        Me.TextBox30.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox30.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox30.ForeColor = System.Drawing.Color.Black
        Me.TextBox30.Location = New System.Drawing.Point(427, 724)
        Me.TextBox30.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox30.MaxLength = 20
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(120, 18)
        Me.TextBox30.TabIndex = 488
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox29
        '
        Me.TextBox29.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox29.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox29.ForeColor = System.Drawing.Color.Black
        Me.TextBox29.Location = New System.Drawing.Point(427, 706)
        Me.TextBox29.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox29.MaxLength = 20
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(120, 18)
        Me.TextBox29.TabIndex = 487
        Me.TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox28
        '
        Me.TextBox28.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox28.ForeColor = System.Drawing.Color.Black
        Me.TextBox28.Location = New System.Drawing.Point(427, 690)
        Me.TextBox28.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox28.MaxLength = 20
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(120, 18)
        Me.TextBox28.TabIndex = 486
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox27.ForeColor = System.Drawing.Color.Black
        Me.TextBox27.Location = New System.Drawing.Point(427, 674)
        Me.TextBox27.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox27.MaxLength = 20
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(120, 18)
        Me.TextBox27.TabIndex = 485
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox26
        '
        Me.TextBox26.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox26.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox26.ForeColor = System.Drawing.Color.Black
        Me.TextBox26.Location = New System.Drawing.Point(427, 658)
        Me.TextBox26.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox26.MaxLength = 20
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(120, 18)
        Me.TextBox26.TabIndex = 484
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox25
        '
        Me.TextBox25.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox25.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox25.ForeColor = System.Drawing.Color.Black
        Me.TextBox25.Location = New System.Drawing.Point(179, 724)
        Me.TextBox25.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox25.MaxLength = 20
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(120, 18)
        Me.TextBox25.TabIndex = 483
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox24
        '
        Me.TextBox24.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox24.ForeColor = System.Drawing.Color.Black
        Me.TextBox24.Location = New System.Drawing.Point(179, 706)
        Me.TextBox24.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox24.MaxLength = 20
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(120, 18)
        Me.TextBox24.TabIndex = 482
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox23
        '
        Me.TextBox23.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox23.ForeColor = System.Drawing.Color.Black
        Me.TextBox23.Location = New System.Drawing.Point(179, 690)
        Me.TextBox23.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox23.MaxLength = 20
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(120, 18)
        Me.TextBox23.TabIndex = 481
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox22
        '
        Me.TextBox22.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox22.ForeColor = System.Drawing.Color.Black
        Me.TextBox22.Location = New System.Drawing.Point(179, 674)
        Me.TextBox22.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox22.MaxLength = 20
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(120, 18)
        Me.TextBox22.TabIndex = 480
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox21
        '
        Me.TextBox21.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox21.ForeColor = System.Drawing.Color.Black
        Me.TextBox21.Location = New System.Drawing.Point(179, 658)
        Me.TextBox21.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox21.MaxLength = 20
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(120, 18)
        Me.TextBox21.TabIndex = 479
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox5.Location = New System.Drawing.Point(772, 605)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 478
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox4.Location = New System.Drawing.Point(772, 585)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 477
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox7.Location = New System.Drawing.Point(752, 761)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 476
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox6.Location = New System.Drawing.Point(597, 761)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 475
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'TextBox443
        '
        Me.TextBox443.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox443.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox443.ForeColor = System.Drawing.Color.Black
        Me.TextBox443.Location = New System.Drawing.Point(135, 946)
        Me.TextBox443.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox443.MaxLength = 20
        Me.TextBox443.Name = "TextBox443"
        Me.TextBox443.Size = New System.Drawing.Size(185, 18)
        Me.TextBox443.TabIndex = 474
        '
        'TextBox442
        '
        Me.TextBox442.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox442.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox442.ForeColor = System.Drawing.Color.Black
        Me.TextBox442.Location = New System.Drawing.Point(700, 944)
        Me.TextBox442.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox442.MaxLength = 20
        Me.TextBox442.Name = "TextBox442"
        Me.TextBox442.Size = New System.Drawing.Size(90, 18)
        Me.TextBox442.TabIndex = 473
        '
        'TextBox46
        '
        Me.TextBox46.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox46.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox46.ForeColor = System.Drawing.Color.Black
        Me.TextBox46.Location = New System.Drawing.Point(676, 981)
        Me.TextBox46.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox46.MaxLength = 20
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(114, 18)
        Me.TextBox46.TabIndex = 471
        '
        'TextBox45
        '
        Me.TextBox45.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox45.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox45.ForeColor = System.Drawing.Color.Black
        Me.TextBox45.Location = New System.Drawing.Point(676, 964)
        Me.TextBox45.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox45.MaxLength = 20
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(114, 18)
        Me.TextBox45.TabIndex = 470
        '
        'TextBox44
        '
        Me.TextBox44.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox44.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox44.ForeColor = System.Drawing.Color.Black
        Me.TextBox44.Location = New System.Drawing.Point(223, 981)
        Me.TextBox44.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox44.MaxLength = 20
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(375, 18)
        Me.TextBox44.TabIndex = 469
        '
        'TextBox43
        '
        Me.TextBox43.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox43.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox43.ForeColor = System.Drawing.Color.Black
        Me.TextBox43.Location = New System.Drawing.Point(223, 964)
        Me.TextBox43.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox43.MaxLength = 20
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(375, 18)
        Me.TextBox43.TabIndex = 468
        '
        'TextBox42
        '
        Me.TextBox42.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox42.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox42.ForeColor = System.Drawing.Color.Black
        Me.TextBox42.Location = New System.Drawing.Point(623, 888)
        Me.TextBox42.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox42.MaxLength = 20
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(167, 18)
        Me.TextBox42.TabIndex = 467
        '
        'TextBox41
        '
        Me.TextBox41.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox41.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox41.ForeColor = System.Drawing.Color.Black
        Me.TextBox41.Location = New System.Drawing.Point(261, 914)
        Me.TextBox41.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox41.MaxLength = 20
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(529, 18)
        Me.TextBox41.TabIndex = 466
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
    End Sub

#End Region

End Class
