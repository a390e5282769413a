<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGw3650
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblGw3650_0 = New System.Windows.Forms.Label()
        Me.txtGw3650_0 = New System.Windows.Forms.TextBox()
        Me.lblGw3650_1 = New System.Windows.Forms.Label()
        Me.cboGw3650_1 = New System.Windows.Forms.ComboBox()
        Me.lblGw3650_2 = New System.Windows.Forms.Label()
        Me.txtGw3650_2 = New System.Windows.Forms.TextBox()
        Me.lblGw3650_3 = New System.Windows.Forms.Label()
        Me.txtGw3650_3 = New System.Windows.Forms.TextBox()
        Me.lblGw3650_4 = New System.Windows.Forms.Label()
        Me.txtGw3650_4 = New System.Windows.Forms.TextBox()
        Me.lblGw3650_5 = New System.Windows.Forms.Label()
        Me.txtGw3650_5 = New System.Windows.Forms.TextBox()
        Me.lblGw3650_2002 = New System.Windows.Forms.Label()
        Me.txtGw3650_2002 = New System.Windows.Forms.TextBox()
        Me.lblGw3650_2003 = New System.Windows.Forms.Label()
        Me.txtGw3650_2003 = New System.Windows.Forms.TextBox()
        Me.lblGw3650_2004 = New System.Windows.Forms.Label()
        Me.txtGw3650_2004 = New System.Windows.Forms.TextBox()
        Me.lblGw3650_2005 = New System.Windows.Forms.Label()
        Me.txtGw3650_2005 = New System.Windows.Forms.TextBox()
        Me.lblGw3650_Para_0 = New System.Windows.Forms.Label()
        Me.cboGw3650_Para_0 = New System.Windows.Forms.ComboBox()
        Me.lblGw3650_Para_1 = New System.Windows.Forms.Label()
        Me.cboGw3650_Para_1 = New System.Windows.Forms.ComboBox()
        Me.lblGw3650_Para_2 = New System.Windows.Forms.Label()
        Me.cboGw3650_Para_2 = New System.Windows.Forms.ComboBox()
        Me.lblGw3650_Para_3 = New System.Windows.Forms.Label()
        Me.cboGw3650_Para_3 = New System.Windows.Forms.ComboBox()
        Me.lblGw3650_Para_4 = New System.Windows.Forms.Label()
        Me.cboGw3650_Para_4 = New System.Windows.Forms.ComboBox()
        Me.lblGw3650_Para_5 = New System.Windows.Forms.Label()
        Me.cboGw3650_Para_5 = New System.Windows.Forms.ComboBox()
        Me.lblGw3650_Para_6 = New System.Windows.Forms.Label()
        Me.cboGw3650_Para_6 = New System.Windows.Forms.ComboBox()
        Me.lblGw3650_Para_7 = New System.Windows.Forms.Label()
        Me.cboGw3650_Para_7 = New System.Windows.Forms.ComboBox()
        Me.lblGw3650_Para_100 = New System.Windows.Forms.Label()
        Me.txtGw3650_Para_100 = New System.Windows.Forms.TextBox()
        Me.lblGw3650_Para_101 = New System.Windows.Forms.Label()
        Me.txtGw3650_Para_101 = New System.Windows.Forms.TextBox()
        Me.cboEQ_3190 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3191 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3192 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3193 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3194 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3195 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3196 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3197 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3198 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3199 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3200 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3201 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3202 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3203 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3204 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3205 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3206 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3207 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3208 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3209 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3210 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3211 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3212 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3213 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3214 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3215 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3216 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3217 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3218 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3219 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3220 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3221 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3222 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3223 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3224 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3225 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3226 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3227 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3228 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3229 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3230 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3231 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3232 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3233 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3234 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3235 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3236 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3237 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3238 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3239 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3240 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3241 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3242 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3243 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3244 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_3245 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_9800 = New System.Windows.Forms.ComboBox()
        Me.cboEQ_9801 = New System.Windows.Forms.ComboBox()
        Me.txtGw3650_1 = New System.Windows.Forms.TextBox()
        Me.txtGw3650_13 = New System.Windows.Forms.TextBox()
        Me.cboGw3650_2001 = New System.Windows.Forms.ComboBox()
        Me.txtGw3650_2013 = New System.Windows.Forms.TextBox()
        Me.lblGw3650_6 = New System.Windows.Forms.Label()
        Me.lblGw3650_9 = New System.Windows.Forms.Label()
        Me.lblGw3650_10 = New System.Windows.Forms.Label()
        Me.chkEQ_3190 = New System.Windows.Forms.CheckBox()
        Me.chkEQ_3191 = New System.Windows.Forms.CheckBox()
        Me.chkEQ_3192 = New System.Windows.Forms.CheckBox()
        Me.chkEQ_3193 = New System.Windows.Forms.CheckBox()
        Me.chkEQ_3194 = New System.Windows.Forms.CheckBox()
        Me.chkEQ_3195 = New System.Windows.Forms.CheckBox()
        Me.chkEQ_3196 = New System.Windows.Forms.CheckBox()
        Me.chkEQ_3197 = New System.Windows.Forms.CheckBox()
        Me.chkEQ_3198 = New System.Windows.Forms.CheckBox()
        Me.chkEQ_3199 = New System.Windows.Forms.CheckBox()
        Me.chkEQ_3200 = New System.Windows.Forms.CheckBox()
        Me.chkEQ_3201 = New System.Windows.Forms.CheckBox()
        Me.chkEQ_3202 = New System.Windows.Forms.CheckBox()
        Me.chkEQ_3203 = New System.Windows.Forms.CheckBox()
        Me.chkEQ_3204 = New System.Windows.Forms.CheckBox()
        Me.chkEQ_3205 = New System.Windows.Forms.CheckBox()
        Me.chkGw3650_0 = New System.Windows.Forms.CheckBox()
        Me.chkGw3650_1 = New System.Windows.Forms.CheckBox()
        Me.chkGw3650_4 = New System.Windows.Forms.CheckBox()
        Me.chkGw3650_5 = New System.Windows.Forms.CheckBox()
        Me.chkGw3650_6 = New System.Windows.Forms.CheckBox()
        Me.chkGw3650_2006 = New System.Windows.Forms.CheckBox()
        Me.chkGw3650_Para_0 = New System.Windows.Forms.CheckBox()
        Me.chkGw3650_Para_1 = New System.Windows.Forms.CheckBox()
        Me.chkGw3650_Para_2 = New System.Windows.Forms.CheckBox()
        Me.chkGw3650_Para_3 = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbEQ_3190 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3191 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3192 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3193 = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rbEQ_3194 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3195 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3196 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3197 = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.rbEQ_3198 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3199 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3200 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3201 = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.rbEQ_3202 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3203 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3204 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3205 = New System.Windows.Forms.RadioButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.rbEQ_3206 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3207 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3208 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3209 = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.rbEQ_3210 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3211 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3212 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3213 = New System.Windows.Forms.RadioButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.rbEQ_3214 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3215 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3216 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3217 = New System.Windows.Forms.RadioButton()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.rbEQ_3218 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3219 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3220 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3221 = New System.Windows.Forms.RadioButton()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.rbEQ_3222 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3223 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3224 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3225 = New System.Windows.Forms.RadioButton()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.rbEQ_3226 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3227 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3228 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3229 = New System.Windows.Forms.RadioButton()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.rbEQ_3230 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3231 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3232 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3233 = New System.Windows.Forms.RadioButton()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.rbEQ_3234 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3235 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3236 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3237 = New System.Windows.Forms.RadioButton()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.rbEQ_3238 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3239 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3240 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3241 = New System.Windows.Forms.RadioButton()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.rbEQ_3242 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3243 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3244 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3245 = New System.Windows.Forms.RadioButton()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.rbEQ_3246 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3247 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3248 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3249 = New System.Windows.Forms.RadioButton()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.rbEQ_3250 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3251 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3252 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3253 = New System.Windows.Forms.RadioButton()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.rbEQ_3254 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3255 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3256 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3257 = New System.Windows.Forms.RadioButton()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.rbEQ_3258 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3259 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3260 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3261 = New System.Windows.Forms.RadioButton()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.rbEQ_3262 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3263 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3264 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3265 = New System.Windows.Forms.RadioButton()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.rbEQ_3266 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3267 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3268 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3269 = New System.Windows.Forms.RadioButton()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.rbEQ_3270 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3271 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3272 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3273 = New System.Windows.Forms.RadioButton()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.rbEQ_3274 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3275 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3276 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3277 = New System.Windows.Forms.RadioButton()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.rbEQ_3278 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3279 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3280 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3281 = New System.Windows.Forms.RadioButton()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.rbEQ_3282 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3283 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3284 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3285 = New System.Windows.Forms.RadioButton()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.rbEQ_3286 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3287 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3288 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3289 = New System.Windows.Forms.RadioButton()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.rbEQ_3290 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3291 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3292 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3293 = New System.Windows.Forms.RadioButton()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.rbEQ_3294 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3295 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3296 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3297 = New System.Windows.Forms.RadioButton()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.rbEQ_3298 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3299 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3300 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3301 = New System.Windows.Forms.RadioButton()
        Me.Panel29 = New System.Windows.Forms.Panel()
        Me.rbEQ_3302 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3303 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3304 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3305 = New System.Windows.Forms.RadioButton()
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.rbEQ_3306 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3307 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3308 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3309 = New System.Windows.Forms.RadioButton()
        Me.Panel31 = New System.Windows.Forms.Panel()
        Me.rbEQ_3310 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3311 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3312 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3313 = New System.Windows.Forms.RadioButton()
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.rbEQ_3314 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3315 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3316 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3317 = New System.Windows.Forms.RadioButton()
        Me.Panel33 = New System.Windows.Forms.Panel()
        Me.rbEQ_3318 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3319 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3320 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3321 = New System.Windows.Forms.RadioButton()
        Me.Panel34 = New System.Windows.Forms.Panel()
        Me.rbEQ_3322 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3323 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3324 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3325 = New System.Windows.Forms.RadioButton()
        Me.Panel35 = New System.Windows.Forms.Panel()
        Me.rbEQ_3326 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3327 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3328 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3329 = New System.Windows.Forms.RadioButton()
        Me.Panel36 = New System.Windows.Forms.Panel()
        Me.rbEQ_3330 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3331 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3332 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3333 = New System.Windows.Forms.RadioButton()
        Me.Panel37 = New System.Windows.Forms.Panel()
        Me.rbEQ_3334 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3335 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3336 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3337 = New System.Windows.Forms.RadioButton()
        Me.Panel38 = New System.Windows.Forms.Panel()
        Me.rbEQ_3338 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3339 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3340 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3341 = New System.Windows.Forms.RadioButton()
        Me.Panel39 = New System.Windows.Forms.Panel()
        Me.rbEQ_3342 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3343 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3344 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3345 = New System.Windows.Forms.RadioButton()
        Me.Panel40 = New System.Windows.Forms.Panel()
        Me.rbEQ_3346 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3347 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3348 = New System.Windows.Forms.RadioButton()
        Me.rbEQ_3349 = New System.Windows.Forms.RadioButton()
        Me.btnGw3650_0 = New System.Windows.Forms.Button()
        Me.btnGw3650_1 = New System.Windows.Forms.Button()
        Me.btnGw3650_3 = New System.Windows.Forms.Button()
        Me.grbGw3650_1 = New System.Windows.Forms.GroupBox()
        Me.grbGw3650_2 = New System.Windows.Forms.GroupBox()
        Me.grbGw3650_4 = New System.Windows.Forms.GroupBox()
        Me.grbGw3650_6 = New System.Windows.Forms.GroupBox()
        Me.grbGw3650_7 = New System.Windows.Forms.GroupBox()
        Me.grbGw3650_8 = New System.Windows.Forms.GroupBox()
        Me.tabctl_0 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.tmrShowComTime = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.Panel30.SuspendLayout()
        Me.Panel31.SuspendLayout()
        Me.Panel32.SuspendLayout()
        Me.Panel33.SuspendLayout()
        Me.Panel34.SuspendLayout()
        Me.Panel35.SuspendLayout()
        Me.Panel36.SuspendLayout()
        Me.Panel37.SuspendLayout()
        Me.Panel38.SuspendLayout()
        Me.Panel39.SuspendLayout()
        Me.Panel40.SuspendLayout()
        Me.tabctl_0.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblGw3650_0
        '
        Me.lblGw3650_0.Location = New System.Drawing.Point(12, 15)
        Me.lblGw3650_0.Name = "lblGw3650_0"
        Me.lblGw3650_0.Size = New System.Drawing.Size(150, 20)
        Me.lblGw3650_0.TabIndex = 0
        Me.lblGw3650_0.Tag = "0"
        Me.lblGw3650_0.Text = "lblGw3650_0"
        '
        'txtGw3650_0
        '
        Me.txtGw3650_0.Location = New System.Drawing.Point(168, 12)
        Me.txtGw3650_0.Name = "txtGw3650_0"
        Me.txtGw3650_0.Size = New System.Drawing.Size(160, 21)
        Me.txtGw3650_0.TabIndex = 1
        Me.txtGw3650_0.Tag = "0"
        '
        'lblGw3650_1
        '
        Me.lblGw3650_1.Location = New System.Drawing.Point(342, 15)
        Me.lblGw3650_1.Name = "lblGw3650_1"
        Me.lblGw3650_1.Size = New System.Drawing.Size(150, 20)
        Me.lblGw3650_1.TabIndex = 2
        Me.lblGw3650_1.Tag = "1"
        Me.lblGw3650_1.Text = "lblGw3650_1"
        '
        'cboGw3650_1
        '
        Me.cboGw3650_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGw3650_1.FormattingEnabled = True
        Me.cboGw3650_1.Location = New System.Drawing.Point(498, 12)
        Me.cboGw3650_1.Name = "cboGw3650_1"
        Me.cboGw3650_1.Size = New System.Drawing.Size(160, 20)
        Me.cboGw3650_1.TabIndex = 3
        Me.cboGw3650_1.Tag = "1"
        '
        'lblGw3650_2
        '
        Me.lblGw3650_2.Location = New System.Drawing.Point(672, 15)
        Me.lblGw3650_2.Name = "lblGw3650_2"
        Me.lblGw3650_2.Size = New System.Drawing.Size(150, 20)
        Me.lblGw3650_2.TabIndex = 4
        Me.lblGw3650_2.Tag = "2"
        Me.lblGw3650_2.Text = "lblGw3650_2"
        '
        'txtGw3650_2
        '
        Me.txtGw3650_2.Location = New System.Drawing.Point(828, 12)
        Me.txtGw3650_2.Name = "txtGw3650_2"
        Me.txtGw3650_2.Size = New System.Drawing.Size(160, 21)
        Me.txtGw3650_2.TabIndex = 5
        Me.txtGw3650_2.Tag = "2"
        '
        'lblGw3650_3
        '
        Me.lblGw3650_3.Location = New System.Drawing.Point(12, 45)
        Me.lblGw3650_3.Name = "lblGw3650_3"
        Me.lblGw3650_3.Size = New System.Drawing.Size(150, 20)
        Me.lblGw3650_3.TabIndex = 6
        Me.lblGw3650_3.Tag = "3"
        Me.lblGw3650_3.Text = "lblGw3650_3"
        '
        'txtGw3650_3
        '
        Me.txtGw3650_3.Location = New System.Drawing.Point(168, 42)
        Me.txtGw3650_3.Name = "txtGw3650_3"
        Me.txtGw3650_3.Size = New System.Drawing.Size(160, 21)
        Me.txtGw3650_3.TabIndex = 7
        Me.txtGw3650_3.Tag = "3"
        '
        'lblGw3650_4
        '
        Me.lblGw3650_4.Location = New System.Drawing.Point(342, 45)
        Me.lblGw3650_4.Name = "lblGw3650_4"
        Me.lblGw3650_4.Size = New System.Drawing.Size(150, 20)
        Me.lblGw3650_4.TabIndex = 8
        Me.lblGw3650_4.Tag = "4"
        Me.lblGw3650_4.Text = "lblGw3650_4"
        '
        'txtGw3650_4
        '
        Me.txtGw3650_4.Location = New System.Drawing.Point(498, 42)
        Me.txtGw3650_4.Name = "txtGw3650_4"
        Me.txtGw3650_4.Size = New System.Drawing.Size(160, 21)
        Me.txtGw3650_4.TabIndex = 9
        Me.txtGw3650_4.Tag = "4"
        '
        'lblGw3650_5
        '
        Me.lblGw3650_5.Location = New System.Drawing.Point(672, 45)
        Me.lblGw3650_5.Name = "lblGw3650_5"
        Me.lblGw3650_5.Size = New System.Drawing.Size(150, 20)
        Me.lblGw3650_5.TabIndex = 10
        Me.lblGw3650_5.Tag = "5"
        Me.lblGw3650_5.Text = "lblGw3650_5"
        '
        'txtGw3650_5
        '
        Me.txtGw3650_5.Location = New System.Drawing.Point(828, 42)
        Me.txtGw3650_5.Name = "txtGw3650_5"
        Me.txtGw3650_5.Size = New System.Drawing.Size(160, 21)
        Me.txtGw3650_5.TabIndex = 11
        Me.txtGw3650_5.Tag = "5"
        '
        'lblGw3650_2002
        '
        Me.lblGw3650_2002.Location = New System.Drawing.Point(12, 75)
        Me.lblGw3650_2002.Name = "lblGw3650_2002"
        Me.lblGw3650_2002.Size = New System.Drawing.Size(150, 20)
        Me.lblGw3650_2002.TabIndex = 12
        Me.lblGw3650_2002.Tag = "2002"
        Me.lblGw3650_2002.Text = "lblGw3650_2002"
        '
        'txtGw3650_2002
        '
        Me.txtGw3650_2002.Location = New System.Drawing.Point(168, 72)
        Me.txtGw3650_2002.Name = "txtGw3650_2002"
        Me.txtGw3650_2002.Size = New System.Drawing.Size(160, 21)
        Me.txtGw3650_2002.TabIndex = 13
        Me.txtGw3650_2002.Tag = "2002"
        '
        'lblGw3650_2003
        '
        Me.lblGw3650_2003.Location = New System.Drawing.Point(342, 75)
        Me.lblGw3650_2003.Name = "lblGw3650_2003"
        Me.lblGw3650_2003.Size = New System.Drawing.Size(150, 20)
        Me.lblGw3650_2003.TabIndex = 14
        Me.lblGw3650_2003.Tag = "2003"
        Me.lblGw3650_2003.Text = "lblGw3650_2003"
        '
        'txtGw3650_2003
        '
        Me.txtGw3650_2003.Location = New System.Drawing.Point(498, 72)
        Me.txtGw3650_2003.Name = "txtGw3650_2003"
        Me.txtGw3650_2003.Size = New System.Drawing.Size(160, 21)
        Me.txtGw3650_2003.TabIndex = 15
        Me.txtGw3650_2003.Tag = "2003"
        '
        'lblGw3650_2004
        '
        Me.lblGw3650_2004.Location = New System.Drawing.Point(672, 75)
        Me.lblGw3650_2004.Name = "lblGw3650_2004"
        Me.lblGw3650_2004.Size = New System.Drawing.Size(150, 20)
        Me.lblGw3650_2004.TabIndex = 16
        Me.lblGw3650_2004.Tag = "2004"
        Me.lblGw3650_2004.Text = "lblGw3650_2004"
        '
        'txtGw3650_2004
        '
        Me.txtGw3650_2004.Location = New System.Drawing.Point(828, 72)
        Me.txtGw3650_2004.Name = "txtGw3650_2004"
        Me.txtGw3650_2004.Size = New System.Drawing.Size(160, 21)
        Me.txtGw3650_2004.TabIndex = 17
        Me.txtGw3650_2004.Tag = "2004"
        '
        'lblGw3650_2005
        '
        Me.lblGw3650_2005.Location = New System.Drawing.Point(12, 105)
        Me.lblGw3650_2005.Name = "lblGw3650_2005"
        Me.lblGw3650_2005.Size = New System.Drawing.Size(150, 20)
        Me.lblGw3650_2005.TabIndex = 18
        Me.lblGw3650_2005.Tag = "2005"
        Me.lblGw3650_2005.Text = "lblGw3650_2005"
        '
        'txtGw3650_2005
        '
        Me.txtGw3650_2005.Location = New System.Drawing.Point(168, 102)
        Me.txtGw3650_2005.Name = "txtGw3650_2005"
        Me.txtGw3650_2005.Size = New System.Drawing.Size(160, 21)
        Me.txtGw3650_2005.TabIndex = 19
        Me.txtGw3650_2005.Tag = "2005"
        '
        'lblGw3650_Para_0
        '
        Me.lblGw3650_Para_0.Location = New System.Drawing.Point(342, 105)
        Me.lblGw3650_Para_0.Name = "lblGw3650_Para_0"
        Me.lblGw3650_Para_0.Size = New System.Drawing.Size(150, 20)
        Me.lblGw3650_Para_0.TabIndex = 20
        Me.lblGw3650_Para_0.Tag = "0"
        Me.lblGw3650_Para_0.Text = "lblGw3650_Para_0"
        '
        'cboGw3650_Para_0
        '
        Me.cboGw3650_Para_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGw3650_Para_0.FormattingEnabled = True
        Me.cboGw3650_Para_0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboGw3650_Para_0.Location = New System.Drawing.Point(498, 102)
        Me.cboGw3650_Para_0.Name = "cboGw3650_Para_0"
        Me.cboGw3650_Para_0.Size = New System.Drawing.Size(160, 20)
        Me.cboGw3650_Para_0.TabIndex = 21
        Me.cboGw3650_Para_0.Tag = "0"
        '
        'lblGw3650_Para_1
        '
        Me.lblGw3650_Para_1.Location = New System.Drawing.Point(672, 105)
        Me.lblGw3650_Para_1.Name = "lblGw3650_Para_1"
        Me.lblGw3650_Para_1.Size = New System.Drawing.Size(150, 20)
        Me.lblGw3650_Para_1.TabIndex = 22
        Me.lblGw3650_Para_1.Tag = "1"
        Me.lblGw3650_Para_1.Text = "lblGw3650_Para_1"
        '
        'cboGw3650_Para_1
        '
        Me.cboGw3650_Para_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGw3650_Para_1.FormattingEnabled = True
        Me.cboGw3650_Para_1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboGw3650_Para_1.Location = New System.Drawing.Point(828, 102)
        Me.cboGw3650_Para_1.Name = "cboGw3650_Para_1"
        Me.cboGw3650_Para_1.Size = New System.Drawing.Size(160, 20)
        Me.cboGw3650_Para_1.TabIndex = 23
        Me.cboGw3650_Para_1.Tag = "1"
        '
        'lblGw3650_Para_2
        '
        Me.lblGw3650_Para_2.Location = New System.Drawing.Point(12, 135)
        Me.lblGw3650_Para_2.Name = "lblGw3650_Para_2"
        Me.lblGw3650_Para_2.Size = New System.Drawing.Size(150, 20)
        Me.lblGw3650_Para_2.TabIndex = 24
        Me.lblGw3650_Para_2.Tag = "2"
        Me.lblGw3650_Para_2.Text = "lblGw3650_Para_2"
        '
        'cboGw3650_Para_2
        '
        Me.cboGw3650_Para_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGw3650_Para_2.FormattingEnabled = True
        Me.cboGw3650_Para_2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboGw3650_Para_2.Location = New System.Drawing.Point(168, 132)
        Me.cboGw3650_Para_2.Name = "cboGw3650_Para_2"
        Me.cboGw3650_Para_2.Size = New System.Drawing.Size(160, 20)
        Me.cboGw3650_Para_2.TabIndex = 25
        Me.cboGw3650_Para_2.Tag = "2"
        '
        'lblGw3650_Para_3
        '
        Me.lblGw3650_Para_3.Location = New System.Drawing.Point(342, 135)
        Me.lblGw3650_Para_3.Name = "lblGw3650_Para_3"
        Me.lblGw3650_Para_3.Size = New System.Drawing.Size(150, 20)
        Me.lblGw3650_Para_3.TabIndex = 26
        Me.lblGw3650_Para_3.Tag = "3"
        Me.lblGw3650_Para_3.Text = "lblGw3650_Para_3"
        '
        'cboGw3650_Para_3
        '
        Me.cboGw3650_Para_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGw3650_Para_3.FormattingEnabled = True
        Me.cboGw3650_Para_3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboGw3650_Para_3.Location = New System.Drawing.Point(498, 132)
        Me.cboGw3650_Para_3.Name = "cboGw3650_Para_3"
        Me.cboGw3650_Para_3.Size = New System.Drawing.Size(160, 20)
        Me.cboGw3650_Para_3.TabIndex = 27
        Me.cboGw3650_Para_3.Tag = "3"
        '
        'lblGw3650_Para_4
        '
        Me.lblGw3650_Para_4.Location = New System.Drawing.Point(672, 135)
        Me.lblGw3650_Para_4.Name = "lblGw3650_Para_4"
        Me.lblGw3650_Para_4.Size = New System.Drawing.Size(150, 20)
        Me.lblGw3650_Para_4.TabIndex = 28
        Me.lblGw3650_Para_4.Tag = "4"
        Me.lblGw3650_Para_4.Text = "lblGw3650_Para_4"
        '
        'cboGw3650_Para_4
        '
        Me.cboGw3650_Para_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGw3650_Para_4.FormattingEnabled = True
        Me.cboGw3650_Para_4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboGw3650_Para_4.Location = New System.Drawing.Point(828, 132)
        Me.cboGw3650_Para_4.Name = "cboGw3650_Para_4"
        Me.cboGw3650_Para_4.Size = New System.Drawing.Size(160, 20)
        Me.cboGw3650_Para_4.TabIndex = 29
        Me.cboGw3650_Para_4.Tag = "4"
        '
        'lblGw3650_Para_5
        '
        Me.lblGw3650_Para_5.Location = New System.Drawing.Point(12, 165)
        Me.lblGw3650_Para_5.Name = "lblGw3650_Para_5"
        Me.lblGw3650_Para_5.Size = New System.Drawing.Size(150, 20)
        Me.lblGw3650_Para_5.TabIndex = 30
        Me.lblGw3650_Para_5.Tag = "5"
        Me.lblGw3650_Para_5.Text = "lblGw3650_Para_5"
        '
        'cboGw3650_Para_5
        '
        Me.cboGw3650_Para_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGw3650_Para_5.FormattingEnabled = True
        Me.cboGw3650_Para_5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboGw3650_Para_5.Location = New System.Drawing.Point(168, 162)
        Me.cboGw3650_Para_5.Name = "cboGw3650_Para_5"
        Me.cboGw3650_Para_5.Size = New System.Drawing.Size(160, 20)
        Me.cboGw3650_Para_5.TabIndex = 31
        Me.cboGw3650_Para_5.Tag = "5"
        '
        'lblGw3650_Para_6
        '
        Me.lblGw3650_Para_6.Location = New System.Drawing.Point(342, 165)
        Me.lblGw3650_Para_6.Name = "lblGw3650_Para_6"
        Me.lblGw3650_Para_6.Size = New System.Drawing.Size(150, 20)
        Me.lblGw3650_Para_6.TabIndex = 32
        Me.lblGw3650_Para_6.Tag = "6"
        Me.lblGw3650_Para_6.Text = "lblGw3650_Para_6"
        '
        'cboGw3650_Para_6
        '
        Me.cboGw3650_Para_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGw3650_Para_6.FormattingEnabled = True
        Me.cboGw3650_Para_6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboGw3650_Para_6.Location = New System.Drawing.Point(498, 162)
        Me.cboGw3650_Para_6.Name = "cboGw3650_Para_6"
        Me.cboGw3650_Para_6.Size = New System.Drawing.Size(160, 20)
        Me.cboGw3650_Para_6.TabIndex = 33
        Me.cboGw3650_Para_6.Tag = "6"
        '
        'lblGw3650_Para_7
        '
        Me.lblGw3650_Para_7.Location = New System.Drawing.Point(672, 165)
        Me.lblGw3650_Para_7.Name = "lblGw3650_Para_7"
        Me.lblGw3650_Para_7.Size = New System.Drawing.Size(150, 20)
        Me.lblGw3650_Para_7.TabIndex = 34
        Me.lblGw3650_Para_7.Tag = "7"
        Me.lblGw3650_Para_7.Text = "lblGw3650_Para_7"
        '
        'cboGw3650_Para_7
        '
        Me.cboGw3650_Para_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGw3650_Para_7.FormattingEnabled = True
        Me.cboGw3650_Para_7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
        Me.cboGw3650_Para_7.Location = New System.Drawing.Point(828, 162)
        Me.cboGw3650_Para_7.Name = "cboGw3650_Para_7"
        Me.cboGw3650_Para_7.Size = New System.Drawing.Size(160, 20)
        Me.cboGw3650_Para_7.TabIndex = 35
        Me.cboGw3650_Para_7.Tag = "7"
        '
        'lblGw3650_Para_100
        '
        Me.lblGw3650_Para_100.Location = New System.Drawing.Point(12, 195)
        Me.lblGw3650_Para_100.Name = "lblGw3650_Para_100"
        Me.lblGw3650_Para_100.Size = New System.Drawing.Size(150, 20)
        Me.lblGw3650_Para_100.TabIndex = 36
        Me.lblGw3650_Para_100.Tag = "100"
        Me.lblGw3650_Para_100.Text = "lblGw3650_Para_100"
        '
        'txtGw3650_Para_100
        '
        Me.txtGw3650_Para_100.Location = New System.Drawing.Point(168, 192)
        Me.txtGw3650_Para_100.Name = "txtGw3650_Para_100"
        Me.txtGw3650_Para_100.Size = New System.Drawing.Size(160, 21)
        Me.txtGw3650_Para_100.TabIndex = 37
        Me.txtGw3650_Para_100.Tag = "100"
        '
        'lblGw3650_Para_101
        '
        Me.lblGw3650_Para_101.Location = New System.Drawing.Point(342, 195)
        Me.lblGw3650_Para_101.Name = "lblGw3650_Para_101"
        Me.lblGw3650_Para_101.Size = New System.Drawing.Size(150, 20)
        Me.lblGw3650_Para_101.TabIndex = 38
        Me.lblGw3650_Para_101.Tag = "101"
        Me.lblGw3650_Para_101.Text = "lblGw3650_Para_101"
        '
        'txtGw3650_Para_101
        '
        Me.txtGw3650_Para_101.Location = New System.Drawing.Point(498, 192)
        Me.txtGw3650_Para_101.Name = "txtGw3650_Para_101"
        Me.txtGw3650_Para_101.Size = New System.Drawing.Size(160, 21)
        Me.txtGw3650_Para_101.TabIndex = 39
        Me.txtGw3650_Para_101.Tag = "101"
        '
        'cboEQ_3190
        '
        Me.cboEQ_3190.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3190.FormattingEnabled = True
        Me.cboEQ_3190.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "1A", "1B", "1C", "1D", "1E", "1F", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "2A", "2B", "2C", "2D", "2E", "2F", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "3A", "3B", "3C", "3D", "3E", "3F"})
        Me.cboEQ_3190.Location = New System.Drawing.Point(12, 222)
        Me.cboEQ_3190.Name = "cboEQ_3190"
        Me.cboEQ_3190.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3190.TabIndex = 40
        Me.cboEQ_3190.Tag = "3190"
        '
        'cboEQ_3191
        '
        Me.cboEQ_3191.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3191.FormattingEnabled = True
        Me.cboEQ_3191.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "1A", "1B", "1C", "1D", "1E", "1F", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "2A", "2B", "2C", "2D", "2E", "2F", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "3A", "3B", "3C", "3D", "3E", "3F"})
        Me.cboEQ_3191.Location = New System.Drawing.Point(342, 222)
        Me.cboEQ_3191.Name = "cboEQ_3191"
        Me.cboEQ_3191.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3191.TabIndex = 41
        Me.cboEQ_3191.Tag = "3191"
        '
        'cboEQ_3192
        '
        Me.cboEQ_3192.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3192.FormattingEnabled = True
        Me.cboEQ_3192.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3192.Location = New System.Drawing.Point(672, 222)
        Me.cboEQ_3192.Name = "cboEQ_3192"
        Me.cboEQ_3192.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3192.TabIndex = 42
        Me.cboEQ_3192.Tag = "3192"
        '
        'cboEQ_3193
        '
        Me.cboEQ_3193.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3193.FormattingEnabled = True
        Me.cboEQ_3193.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3193.Location = New System.Drawing.Point(12, 252)
        Me.cboEQ_3193.Name = "cboEQ_3193"
        Me.cboEQ_3193.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3193.TabIndex = 43
        Me.cboEQ_3193.Tag = "3193"
        '
        'cboEQ_3194
        '
        Me.cboEQ_3194.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3194.FormattingEnabled = True
        Me.cboEQ_3194.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3194.Location = New System.Drawing.Point(342, 252)
        Me.cboEQ_3194.Name = "cboEQ_3194"
        Me.cboEQ_3194.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3194.TabIndex = 44
        Me.cboEQ_3194.Tag = "3194"
        '
        'cboEQ_3195
        '
        Me.cboEQ_3195.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3195.FormattingEnabled = True
        Me.cboEQ_3195.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3195.Location = New System.Drawing.Point(672, 252)
        Me.cboEQ_3195.Name = "cboEQ_3195"
        Me.cboEQ_3195.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3195.TabIndex = 45
        Me.cboEQ_3195.Tag = "3195"
        '
        'cboEQ_3196
        '
        Me.cboEQ_3196.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3196.FormattingEnabled = True
        Me.cboEQ_3196.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3196.Location = New System.Drawing.Point(12, 282)
        Me.cboEQ_3196.Name = "cboEQ_3196"
        Me.cboEQ_3196.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3196.TabIndex = 46
        Me.cboEQ_3196.Tag = "3196"
        '
        'cboEQ_3197
        '
        Me.cboEQ_3197.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3197.FormattingEnabled = True
        Me.cboEQ_3197.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "1A", "1B", "1C", "1D", "1E", "1F", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "2A", "2B", "2C", "2D", "2E", "2F", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "3A", "3B", "3C", "3D", "3E", "3F"})
        Me.cboEQ_3197.Location = New System.Drawing.Point(342, 282)
        Me.cboEQ_3197.Name = "cboEQ_3197"
        Me.cboEQ_3197.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3197.TabIndex = 47
        Me.cboEQ_3197.Tag = "3197"
        '
        'cboEQ_3198
        '
        Me.cboEQ_3198.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3198.FormattingEnabled = True
        Me.cboEQ_3198.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "1A", "1B", "1C", "1D", "1E", "1F", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "2A", "2B", "2C", "2D", "2E", "2F", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "3A", "3B", "3C", "3D", "3E", "3F"})
        Me.cboEQ_3198.Location = New System.Drawing.Point(672, 282)
        Me.cboEQ_3198.Name = "cboEQ_3198"
        Me.cboEQ_3198.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3198.TabIndex = 48
        Me.cboEQ_3198.Tag = "3198"
        '
        'cboEQ_3199
        '
        Me.cboEQ_3199.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3199.FormattingEnabled = True
        Me.cboEQ_3199.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3199.Location = New System.Drawing.Point(12, 312)
        Me.cboEQ_3199.Name = "cboEQ_3199"
        Me.cboEQ_3199.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3199.TabIndex = 49
        Me.cboEQ_3199.Tag = "3199"
        '
        'cboEQ_3200
        '
        Me.cboEQ_3200.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3200.FormattingEnabled = True
        Me.cboEQ_3200.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3200.Location = New System.Drawing.Point(342, 312)
        Me.cboEQ_3200.Name = "cboEQ_3200"
        Me.cboEQ_3200.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3200.TabIndex = 50
        Me.cboEQ_3200.Tag = "3200"
        '
        'cboEQ_3201
        '
        Me.cboEQ_3201.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3201.FormattingEnabled = True
        Me.cboEQ_3201.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3201.Location = New System.Drawing.Point(672, 312)
        Me.cboEQ_3201.Name = "cboEQ_3201"
        Me.cboEQ_3201.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3201.TabIndex = 51
        Me.cboEQ_3201.Tag = "3201"
        '
        'cboEQ_3202
        '
        Me.cboEQ_3202.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3202.FormattingEnabled = True
        Me.cboEQ_3202.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3202.Location = New System.Drawing.Point(12, 342)
        Me.cboEQ_3202.Name = "cboEQ_3202"
        Me.cboEQ_3202.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3202.TabIndex = 52
        Me.cboEQ_3202.Tag = "3202"
        '
        'cboEQ_3203
        '
        Me.cboEQ_3203.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3203.FormattingEnabled = True
        Me.cboEQ_3203.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3203.Location = New System.Drawing.Point(342, 342)
        Me.cboEQ_3203.Name = "cboEQ_3203"
        Me.cboEQ_3203.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3203.TabIndex = 53
        Me.cboEQ_3203.Tag = "3203"
        '
        'cboEQ_3204
        '
        Me.cboEQ_3204.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3204.FormattingEnabled = True
        Me.cboEQ_3204.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "1A", "1B", "1C", "1D", "1E", "1F", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "2A", "2B", "2C", "2D", "2E", "2F", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "3A", "3B", "3C", "3D", "3E", "3F"})
        Me.cboEQ_3204.Location = New System.Drawing.Point(672, 342)
        Me.cboEQ_3204.Name = "cboEQ_3204"
        Me.cboEQ_3204.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3204.TabIndex = 54
        Me.cboEQ_3204.Tag = "3204"
        '
        'cboEQ_3205
        '
        Me.cboEQ_3205.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3205.FormattingEnabled = True
        Me.cboEQ_3205.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "1A", "1B", "1C", "1D", "1E", "1F", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "2A", "2B", "2C", "2D", "2E", "2F", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "3A", "3B", "3C", "3D", "3E", "3F"})
        Me.cboEQ_3205.Location = New System.Drawing.Point(12, 372)
        Me.cboEQ_3205.Name = "cboEQ_3205"
        Me.cboEQ_3205.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3205.TabIndex = 55
        Me.cboEQ_3205.Tag = "3205"
        '
        'cboEQ_3206
        '
        Me.cboEQ_3206.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3206.FormattingEnabled = True
        Me.cboEQ_3206.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3206.Location = New System.Drawing.Point(342, 372)
        Me.cboEQ_3206.Name = "cboEQ_3206"
        Me.cboEQ_3206.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3206.TabIndex = 56
        Me.cboEQ_3206.Tag = "3206"
        '
        'cboEQ_3207
        '
        Me.cboEQ_3207.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3207.FormattingEnabled = True
        Me.cboEQ_3207.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3207.Location = New System.Drawing.Point(672, 372)
        Me.cboEQ_3207.Name = "cboEQ_3207"
        Me.cboEQ_3207.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3207.TabIndex = 57
        Me.cboEQ_3207.Tag = "3207"
        '
        'cboEQ_3208
        '
        Me.cboEQ_3208.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3208.FormattingEnabled = True
        Me.cboEQ_3208.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3208.Location = New System.Drawing.Point(12, 402)
        Me.cboEQ_3208.Name = "cboEQ_3208"
        Me.cboEQ_3208.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3208.TabIndex = 58
        Me.cboEQ_3208.Tag = "3208"
        '
        'cboEQ_3209
        '
        Me.cboEQ_3209.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3209.FormattingEnabled = True
        Me.cboEQ_3209.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3209.Location = New System.Drawing.Point(342, 402)
        Me.cboEQ_3209.Name = "cboEQ_3209"
        Me.cboEQ_3209.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3209.TabIndex = 59
        Me.cboEQ_3209.Tag = "3209"
        '
        'cboEQ_3210
        '
        Me.cboEQ_3210.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3210.FormattingEnabled = True
        Me.cboEQ_3210.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3210.Location = New System.Drawing.Point(672, 402)
        Me.cboEQ_3210.Name = "cboEQ_3210"
        Me.cboEQ_3210.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3210.TabIndex = 60
        Me.cboEQ_3210.Tag = "3210"
        '
        'cboEQ_3211
        '
        Me.cboEQ_3211.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3211.FormattingEnabled = True
        Me.cboEQ_3211.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "1A", "1B", "1C", "1D", "1E", "1F", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "2A", "2B", "2C", "2D", "2E", "2F", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "3A", "3B", "3C", "3D", "3E", "3F"})
        Me.cboEQ_3211.Location = New System.Drawing.Point(12, 432)
        Me.cboEQ_3211.Name = "cboEQ_3211"
        Me.cboEQ_3211.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3211.TabIndex = 61
        Me.cboEQ_3211.Tag = "3211"
        '
        'cboEQ_3212
        '
        Me.cboEQ_3212.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3212.FormattingEnabled = True
        Me.cboEQ_3212.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "1A", "1B", "1C", "1D", "1E", "1F", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "2A", "2B", "2C", "2D", "2E", "2F", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "3A", "3B", "3C", "3D", "3E", "3F"})
        Me.cboEQ_3212.Location = New System.Drawing.Point(342, 432)
        Me.cboEQ_3212.Name = "cboEQ_3212"
        Me.cboEQ_3212.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3212.TabIndex = 62
        Me.cboEQ_3212.Tag = "3212"
        '
        'cboEQ_3213
        '
        Me.cboEQ_3213.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3213.FormattingEnabled = True
        Me.cboEQ_3213.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3213.Location = New System.Drawing.Point(672, 432)
        Me.cboEQ_3213.Name = "cboEQ_3213"
        Me.cboEQ_3213.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3213.TabIndex = 63
        Me.cboEQ_3213.Tag = "3213"
        '
        'cboEQ_3214
        '
        Me.cboEQ_3214.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3214.FormattingEnabled = True
        Me.cboEQ_3214.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3214.Location = New System.Drawing.Point(12, 462)
        Me.cboEQ_3214.Name = "cboEQ_3214"
        Me.cboEQ_3214.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3214.TabIndex = 64
        Me.cboEQ_3214.Tag = "3214"
        '
        'cboEQ_3215
        '
        Me.cboEQ_3215.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3215.FormattingEnabled = True
        Me.cboEQ_3215.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3215.Location = New System.Drawing.Point(342, 462)
        Me.cboEQ_3215.Name = "cboEQ_3215"
        Me.cboEQ_3215.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3215.TabIndex = 65
        Me.cboEQ_3215.Tag = "3215"
        '
        'cboEQ_3216
        '
        Me.cboEQ_3216.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3216.FormattingEnabled = True
        Me.cboEQ_3216.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3216.Location = New System.Drawing.Point(672, 462)
        Me.cboEQ_3216.Name = "cboEQ_3216"
        Me.cboEQ_3216.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3216.TabIndex = 66
        Me.cboEQ_3216.Tag = "3216"
        '
        'cboEQ_3217
        '
        Me.cboEQ_3217.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3217.FormattingEnabled = True
        Me.cboEQ_3217.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3217.Location = New System.Drawing.Point(12, 492)
        Me.cboEQ_3217.Name = "cboEQ_3217"
        Me.cboEQ_3217.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3217.TabIndex = 67
        Me.cboEQ_3217.Tag = "3217"
        '
        'cboEQ_3218
        '
        Me.cboEQ_3218.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3218.FormattingEnabled = True
        Me.cboEQ_3218.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "1A", "1B", "1C", "1D", "1E", "1F", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "2A", "2B", "2C", "2D", "2E", "2F", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "3A", "3B", "3C", "3D", "3E", "3F"})
        Me.cboEQ_3218.Location = New System.Drawing.Point(342, 492)
        Me.cboEQ_3218.Name = "cboEQ_3218"
        Me.cboEQ_3218.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3218.TabIndex = 68
        Me.cboEQ_3218.Tag = "3218"
        '
        'cboEQ_3219
        '
        Me.cboEQ_3219.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3219.FormattingEnabled = True
        Me.cboEQ_3219.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "1A", "1B", "1C", "1D", "1E", "1F", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "2A", "2B", "2C", "2D", "2E", "2F", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "3A", "3B", "3C", "3D", "3E", "3F"})
        Me.cboEQ_3219.Location = New System.Drawing.Point(672, 492)
        Me.cboEQ_3219.Name = "cboEQ_3219"
        Me.cboEQ_3219.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3219.TabIndex = 69
        Me.cboEQ_3219.Tag = "3219"
        '
        'cboEQ_3220
        '
        Me.cboEQ_3220.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3220.FormattingEnabled = True
        Me.cboEQ_3220.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3220.Location = New System.Drawing.Point(12, 522)
        Me.cboEQ_3220.Name = "cboEQ_3220"
        Me.cboEQ_3220.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3220.TabIndex = 70
        Me.cboEQ_3220.Tag = "3220"
        '
        'cboEQ_3221
        '
        Me.cboEQ_3221.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3221.FormattingEnabled = True
        Me.cboEQ_3221.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3221.Location = New System.Drawing.Point(342, 522)
        Me.cboEQ_3221.Name = "cboEQ_3221"
        Me.cboEQ_3221.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3221.TabIndex = 71
        Me.cboEQ_3221.Tag = "3221"
        '
        'cboEQ_3222
        '
        Me.cboEQ_3222.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3222.FormattingEnabled = True
        Me.cboEQ_3222.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3222.Location = New System.Drawing.Point(672, 522)
        Me.cboEQ_3222.Name = "cboEQ_3222"
        Me.cboEQ_3222.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3222.TabIndex = 72
        Me.cboEQ_3222.Tag = "3222"
        '
        'cboEQ_3223
        '
        Me.cboEQ_3223.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3223.FormattingEnabled = True
        Me.cboEQ_3223.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3223.Location = New System.Drawing.Point(12, 552)
        Me.cboEQ_3223.Name = "cboEQ_3223"
        Me.cboEQ_3223.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3223.TabIndex = 73
        Me.cboEQ_3223.Tag = "3223"
        '
        'cboEQ_3224
        '
        Me.cboEQ_3224.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3224.FormattingEnabled = True
        Me.cboEQ_3224.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3224.Location = New System.Drawing.Point(342, 552)
        Me.cboEQ_3224.Name = "cboEQ_3224"
        Me.cboEQ_3224.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3224.TabIndex = 74
        Me.cboEQ_3224.Tag = "3224"
        '
        'cboEQ_3225
        '
        Me.cboEQ_3225.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3225.FormattingEnabled = True
        Me.cboEQ_3225.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "1A", "1B", "1C", "1D", "1E", "1F", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "2A", "2B", "2C", "2D", "2E", "2F", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "3A", "3B", "3C", "3D", "3E", "3F"})
        Me.cboEQ_3225.Location = New System.Drawing.Point(672, 552)
        Me.cboEQ_3225.Name = "cboEQ_3225"
        Me.cboEQ_3225.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3225.TabIndex = 75
        Me.cboEQ_3225.Tag = "3225"
        '
        'cboEQ_3226
        '
        Me.cboEQ_3226.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3226.FormattingEnabled = True
        Me.cboEQ_3226.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "1A", "1B", "1C", "1D", "1E", "1F", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "2A", "2B", "2C", "2D", "2E", "2F", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "3A", "3B", "3C", "3D", "3E", "3F"})
        Me.cboEQ_3226.Location = New System.Drawing.Point(12, 582)
        Me.cboEQ_3226.Name = "cboEQ_3226"
        Me.cboEQ_3226.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3226.TabIndex = 76
        Me.cboEQ_3226.Tag = "3226"
        '
        'cboEQ_3227
        '
        Me.cboEQ_3227.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3227.FormattingEnabled = True
        Me.cboEQ_3227.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3227.Location = New System.Drawing.Point(342, 582)
        Me.cboEQ_3227.Name = "cboEQ_3227"
        Me.cboEQ_3227.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3227.TabIndex = 77
        Me.cboEQ_3227.Tag = "3227"
        '
        'cboEQ_3228
        '
        Me.cboEQ_3228.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3228.FormattingEnabled = True
        Me.cboEQ_3228.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3228.Location = New System.Drawing.Point(672, 582)
        Me.cboEQ_3228.Name = "cboEQ_3228"
        Me.cboEQ_3228.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3228.TabIndex = 78
        Me.cboEQ_3228.Tag = "3228"
        '
        'cboEQ_3229
        '
        Me.cboEQ_3229.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3229.FormattingEnabled = True
        Me.cboEQ_3229.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3229.Location = New System.Drawing.Point(12, 612)
        Me.cboEQ_3229.Name = "cboEQ_3229"
        Me.cboEQ_3229.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3229.TabIndex = 79
        Me.cboEQ_3229.Tag = "3229"
        '
        'cboEQ_3230
        '
        Me.cboEQ_3230.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3230.FormattingEnabled = True
        Me.cboEQ_3230.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3230.Location = New System.Drawing.Point(342, 612)
        Me.cboEQ_3230.Name = "cboEQ_3230"
        Me.cboEQ_3230.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3230.TabIndex = 80
        Me.cboEQ_3230.Tag = "3230"
        '
        'cboEQ_3231
        '
        Me.cboEQ_3231.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3231.FormattingEnabled = True
        Me.cboEQ_3231.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3231.Location = New System.Drawing.Point(672, 612)
        Me.cboEQ_3231.Name = "cboEQ_3231"
        Me.cboEQ_3231.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3231.TabIndex = 81
        Me.cboEQ_3231.Tag = "3231"
        '
        'cboEQ_3232
        '
        Me.cboEQ_3232.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3232.FormattingEnabled = True
        Me.cboEQ_3232.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "1A", "1B", "1C", "1D", "1E", "1F", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "2A", "2B", "2C", "2D", "2E", "2F", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "3A", "3B", "3C", "3D", "3E", "3F"})
        Me.cboEQ_3232.Location = New System.Drawing.Point(12, 642)
        Me.cboEQ_3232.Name = "cboEQ_3232"
        Me.cboEQ_3232.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3232.TabIndex = 82
        Me.cboEQ_3232.Tag = "3232"
        '
        'cboEQ_3233
        '
        Me.cboEQ_3233.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3233.FormattingEnabled = True
        Me.cboEQ_3233.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "1A", "1B", "1C", "1D", "1E", "1F", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "2A", "2B", "2C", "2D", "2E", "2F", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "3A", "3B", "3C", "3D", "3E", "3F"})
        Me.cboEQ_3233.Location = New System.Drawing.Point(342, 642)
        Me.cboEQ_3233.Name = "cboEQ_3233"
        Me.cboEQ_3233.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3233.TabIndex = 83
        Me.cboEQ_3233.Tag = "3233"
        '
        'cboEQ_3234
        '
        Me.cboEQ_3234.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3234.FormattingEnabled = True
        Me.cboEQ_3234.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3234.Location = New System.Drawing.Point(672, 642)
        Me.cboEQ_3234.Name = "cboEQ_3234"
        Me.cboEQ_3234.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3234.TabIndex = 84
        Me.cboEQ_3234.Tag = "3234"
        '
        'cboEQ_3235
        '
        Me.cboEQ_3235.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3235.FormattingEnabled = True
        Me.cboEQ_3235.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3235.Location = New System.Drawing.Point(12, 672)
        Me.cboEQ_3235.Name = "cboEQ_3235"
        Me.cboEQ_3235.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3235.TabIndex = 85
        Me.cboEQ_3235.Tag = "3235"
        '
        'cboEQ_3236
        '
        Me.cboEQ_3236.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3236.FormattingEnabled = True
        Me.cboEQ_3236.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3236.Location = New System.Drawing.Point(342, 672)
        Me.cboEQ_3236.Name = "cboEQ_3236"
        Me.cboEQ_3236.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3236.TabIndex = 86
        Me.cboEQ_3236.Tag = "3236"
        '
        'cboEQ_3237
        '
        Me.cboEQ_3237.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3237.FormattingEnabled = True
        Me.cboEQ_3237.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3237.Location = New System.Drawing.Point(672, 672)
        Me.cboEQ_3237.Name = "cboEQ_3237"
        Me.cboEQ_3237.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3237.TabIndex = 87
        Me.cboEQ_3237.Tag = "3237"
        '
        'cboEQ_3238
        '
        Me.cboEQ_3238.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3238.FormattingEnabled = True
        Me.cboEQ_3238.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3238.Location = New System.Drawing.Point(12, 702)
        Me.cboEQ_3238.Name = "cboEQ_3238"
        Me.cboEQ_3238.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3238.TabIndex = 88
        Me.cboEQ_3238.Tag = "3238"
        '
        'cboEQ_3239
        '
        Me.cboEQ_3239.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3239.FormattingEnabled = True
        Me.cboEQ_3239.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "1A", "1B", "1C", "1D", "1E", "1F", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "2A", "2B", "2C", "2D", "2E", "2F", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "3A", "3B", "3C", "3D", "3E", "3F"})
        Me.cboEQ_3239.Location = New System.Drawing.Point(342, 702)
        Me.cboEQ_3239.Name = "cboEQ_3239"
        Me.cboEQ_3239.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3239.TabIndex = 89
        Me.cboEQ_3239.Tag = "3239"
        '
        'cboEQ_3240
        '
        Me.cboEQ_3240.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3240.FormattingEnabled = True
        Me.cboEQ_3240.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "1A", "1B", "1C", "1D", "1E", "1F", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "2A", "2B", "2C", "2D", "2E", "2F", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "3A", "3B", "3C", "3D", "3E", "3F"})
        Me.cboEQ_3240.Location = New System.Drawing.Point(672, 702)
        Me.cboEQ_3240.Name = "cboEQ_3240"
        Me.cboEQ_3240.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3240.TabIndex = 90
        Me.cboEQ_3240.Tag = "3240"
        '
        'cboEQ_3241
        '
        Me.cboEQ_3241.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3241.FormattingEnabled = True
        Me.cboEQ_3241.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3241.Location = New System.Drawing.Point(12, 732)
        Me.cboEQ_3241.Name = "cboEQ_3241"
        Me.cboEQ_3241.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3241.TabIndex = 91
        Me.cboEQ_3241.Tag = "3241"
        '
        'cboEQ_3242
        '
        Me.cboEQ_3242.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3242.FormattingEnabled = True
        Me.cboEQ_3242.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3242.Location = New System.Drawing.Point(342, 732)
        Me.cboEQ_3242.Name = "cboEQ_3242"
        Me.cboEQ_3242.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3242.TabIndex = 92
        Me.cboEQ_3242.Tag = "3242"
        '
        'cboEQ_3243
        '
        Me.cboEQ_3243.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3243.FormattingEnabled = True
        Me.cboEQ_3243.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3243.Location = New System.Drawing.Point(672, 732)
        Me.cboEQ_3243.Name = "cboEQ_3243"
        Me.cboEQ_3243.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3243.TabIndex = 93
        Me.cboEQ_3243.Tag = "3243"
        '
        'cboEQ_3244
        '
        Me.cboEQ_3244.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3244.FormattingEnabled = True
        Me.cboEQ_3244.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3244.Location = New System.Drawing.Point(12, 762)
        Me.cboEQ_3244.Name = "cboEQ_3244"
        Me.cboEQ_3244.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3244.TabIndex = 94
        Me.cboEQ_3244.Tag = "3244"
        '
        'cboEQ_3245
        '
        Me.cboEQ_3245.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_3245.FormattingEnabled = True
        Me.cboEQ_3245.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18"})
        Me.cboEQ_3245.Location = New System.Drawing.Point(342, 762)
        Me.cboEQ_3245.Name = "cboEQ_3245"
        Me.cboEQ_3245.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_3245.TabIndex = 95
        Me.cboEQ_3245.Tag = "3245"
        '
        'cboEQ_9800
        '
        Me.cboEQ_9800.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_9800.FormattingEnabled = True
        Me.cboEQ_9800.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "1A", "1B", "1C", "1D", "1E", "1F", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "2A", "2B", "2C", "2D", "2E", "2F", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "3A", "3B", "3C", "3D", "3E", "3F"})
        Me.cboEQ_9800.Location = New System.Drawing.Point(672, 762)
        Me.cboEQ_9800.Name = "cboEQ_9800"
        Me.cboEQ_9800.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_9800.TabIndex = 96
        Me.cboEQ_9800.Tag = "9800"
        '
        'cboEQ_9801
        '
        Me.cboEQ_9801.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEQ_9801.FormattingEnabled = True
        Me.cboEQ_9801.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C", "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "1A", "1B", "1C", "1D", "1E", "1F", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "2A", "2B", "2C", "2D", "2E", "2F", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "3A", "3B", "3C", "3D", "3E", "3F"})
        Me.cboEQ_9801.Location = New System.Drawing.Point(12, 792)
        Me.cboEQ_9801.Name = "cboEQ_9801"
        Me.cboEQ_9801.Size = New System.Drawing.Size(160, 20)
        Me.cboEQ_9801.TabIndex = 97
        Me.cboEQ_9801.Tag = "9801"
        '
        'txtGw3650_1
        '
        Me.txtGw3650_1.Location = New System.Drawing.Point(342, 792)
        Me.txtGw3650_1.Name = "txtGw3650_1"
        Me.txtGw3650_1.Size = New System.Drawing.Size(160, 21)
        Me.txtGw3650_1.TabIndex = 98
        Me.txtGw3650_1.Tag = "1"
        '
        'txtGw3650_13
        '
        Me.txtGw3650_13.Location = New System.Drawing.Point(672, 792)
        Me.txtGw3650_13.Name = "txtGw3650_13"
        Me.txtGw3650_13.Size = New System.Drawing.Size(160, 21)
        Me.txtGw3650_13.TabIndex = 99
        Me.txtGw3650_13.Tag = "13"
        '
        'cboGw3650_2001
        '
        Me.cboGw3650_2001.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGw3650_2001.FormattingEnabled = True
        Me.cboGw3650_2001.Location = New System.Drawing.Point(12, 822)
        Me.cboGw3650_2001.Name = "cboGw3650_2001"
        Me.cboGw3650_2001.Size = New System.Drawing.Size(160, 20)
        Me.cboGw3650_2001.TabIndex = 100
        Me.cboGw3650_2001.Tag = "2001"
        '
        'txtGw3650_2013
        '
        Me.txtGw3650_2013.Location = New System.Drawing.Point(342, 822)
        Me.txtGw3650_2013.Name = "txtGw3650_2013"
        Me.txtGw3650_2013.Size = New System.Drawing.Size(160, 21)
        Me.txtGw3650_2013.TabIndex = 101
        Me.txtGw3650_2013.Tag = "2013"
        '
        'lblGw3650_6
        '
        Me.lblGw3650_6.Location = New System.Drawing.Point(12, 855)
        Me.lblGw3650_6.Name = "lblGw3650_6"
        Me.lblGw3650_6.Size = New System.Drawing.Size(310, 20)
        Me.lblGw3650_6.TabIndex = 102
        Me.lblGw3650_6.Tag = "6"
        Me.lblGw3650_6.Text = "lblGw3650_6"
        '
        'lblGw3650_9
        '
        Me.lblGw3650_9.Location = New System.Drawing.Point(342, 855)
        Me.lblGw3650_9.Name = "lblGw3650_9"
        Me.lblGw3650_9.Size = New System.Drawing.Size(310, 20)
        Me.lblGw3650_9.TabIndex = 103
        Me.lblGw3650_9.Tag = "9"
        Me.lblGw3650_9.Text = "lblGw3650_9"
        '
        'lblGw3650_10
        '
        Me.lblGw3650_10.Location = New System.Drawing.Point(672, 855)
        Me.lblGw3650_10.Name = "lblGw3650_10"
        Me.lblGw3650_10.Size = New System.Drawing.Size(310, 20)
        Me.lblGw3650_10.TabIndex = 104
        Me.lblGw3650_10.Tag = "10"
        Me.lblGw3650_10.Text = "lblGw3650_10"
        '
        'chkEQ_3190
        '
        Me.chkEQ_3190.Location = New System.Drawing.Point(12, 885)
        Me.chkEQ_3190.Name = "chkEQ_3190"
        Me.chkEQ_3190.Size = New System.Drawing.Size(310, 20)
        Me.chkEQ_3190.TabIndex = 105
        Me.chkEQ_3190.Tag = "3190"
        Me.chkEQ_3190.Text = "chkEQ_3190"
        Me.chkEQ_3190.UseVisualStyleBackColor = True
        '
        'chkEQ_3191
        '
        Me.chkEQ_3191.Location = New System.Drawing.Point(342, 885)
        Me.chkEQ_3191.Name = "chkEQ_3191"
        Me.chkEQ_3191.Size = New System.Drawing.Size(310, 20)
        Me.chkEQ_3191.TabIndex = 106
        Me.chkEQ_3191.Tag = "3191"
        Me.chkEQ_3191.Text = "chkEQ_3191"
        Me.chkEQ_3191.UseVisualStyleBackColor = True
        '
        'chkEQ_3192
        '
        Me.chkEQ_3192.Location = New System.Drawing.Point(672, 885)
        Me.chkEQ_3192.Name = "chkEQ_3192"
        Me.chkEQ_3192.Size = New System.Drawing.Size(310, 20)
        Me.chkEQ_3192.TabIndex = 107
        Me.chkEQ_3192.Tag = "3192"
        Me.chkEQ_3192.Text = "chkEQ_3192"
        Me.chkEQ_3192.UseVisualStyleBackColor = True
        '
        'chkEQ_3193
        '
        Me.chkEQ_3193.Location = New System.Drawing.Point(12, 915)
        Me.chkEQ_3193.Name = "chkEQ_3193"
        Me.chkEQ_3193.Size = New System.Drawing.Size(310, 20)
        Me.chkEQ_3193.TabIndex = 108
        Me.chkEQ_3193.Tag = "3193"
        Me.chkEQ_3193.Text = "chkEQ_3193"
        Me.chkEQ_3193.UseVisualStyleBackColor = True
        '
        'chkEQ_3194
        '
        Me.chkEQ_3194.Location = New System.Drawing.Point(342, 915)
        Me.chkEQ_3194.Name = "chkEQ_3194"
        Me.chkEQ_3194.Size = New System.Drawing.Size(310, 20)
        Me.chkEQ_3194.TabIndex = 109
        Me.chkEQ_3194.Tag = "3194"
        Me.chkEQ_3194.Text = "chkEQ_3194"
        Me.chkEQ_3194.UseVisualStyleBackColor = True
        '
        'chkEQ_3195
        '
        Me.chkEQ_3195.Location = New System.Drawing.Point(672, 915)
        Me.chkEQ_3195.Name = "chkEQ_3195"
        Me.chkEQ_3195.Size = New System.Drawing.Size(310, 20)
        Me.chkEQ_3195.TabIndex = 110
        Me.chkEQ_3195.Tag = "3195"
        Me.chkEQ_3195.Text = "chkEQ_3195"
        Me.chkEQ_3195.UseVisualStyleBackColor = True
        '
        'chkEQ_3196
        '
        Me.chkEQ_3196.Location = New System.Drawing.Point(12, 945)
        Me.chkEQ_3196.Name = "chkEQ_3196"
        Me.chkEQ_3196.Size = New System.Drawing.Size(310, 20)
        Me.chkEQ_3196.TabIndex = 111
        Me.chkEQ_3196.Tag = "3196"
        Me.chkEQ_3196.Text = "chkEQ_3196"
        Me.chkEQ_3196.UseVisualStyleBackColor = True
        '
        'chkEQ_3197
        '
        Me.chkEQ_3197.Location = New System.Drawing.Point(342, 945)
        Me.chkEQ_3197.Name = "chkEQ_3197"
        Me.chkEQ_3197.Size = New System.Drawing.Size(310, 20)
        Me.chkEQ_3197.TabIndex = 112
        Me.chkEQ_3197.Tag = "3197"
        Me.chkEQ_3197.Text = "chkEQ_3197"
        Me.chkEQ_3197.UseVisualStyleBackColor = True
        '
        'chkEQ_3198
        '
        Me.chkEQ_3198.Location = New System.Drawing.Point(672, 945)
        Me.chkEQ_3198.Name = "chkEQ_3198"
        Me.chkEQ_3198.Size = New System.Drawing.Size(310, 20)
        Me.chkEQ_3198.TabIndex = 113
        Me.chkEQ_3198.Tag = "3198"
        Me.chkEQ_3198.Text = "chkEQ_3198"
        Me.chkEQ_3198.UseVisualStyleBackColor = True
        '
        'chkEQ_3199
        '
        Me.chkEQ_3199.Location = New System.Drawing.Point(12, 975)
        Me.chkEQ_3199.Name = "chkEQ_3199"
        Me.chkEQ_3199.Size = New System.Drawing.Size(310, 20)
        Me.chkEQ_3199.TabIndex = 114
        Me.chkEQ_3199.Tag = "3199"
        Me.chkEQ_3199.Text = "chkEQ_3199"
        Me.chkEQ_3199.UseVisualStyleBackColor = True
        '
        'chkEQ_3200
        '
        Me.chkEQ_3200.Location = New System.Drawing.Point(342, 975)
        Me.chkEQ_3200.Name = "chkEQ_3200"
        Me.chkEQ_3200.Size = New System.Drawing.Size(310, 20)
        Me.chkEQ_3200.TabIndex = 115
        Me.chkEQ_3200.Tag = "3200"
        Me.chkEQ_3200.Text = "chkEQ_3200"
        Me.chkEQ_3200.UseVisualStyleBackColor = True
        '
        'chkEQ_3201
        '
        Me.chkEQ_3201.Location = New System.Drawing.Point(672, 975)
        Me.chkEQ_3201.Name = "chkEQ_3201"
        Me.chkEQ_3201.Size = New System.Drawing.Size(310, 20)
        Me.chkEQ_3201.TabIndex = 116
        Me.chkEQ_3201.Tag = "3201"
        Me.chkEQ_3201.Text = "chkEQ_3201"
        Me.chkEQ_3201.UseVisualStyleBackColor = True
        '
        'chkEQ_3202
        '
        Me.chkEQ_3202.Location = New System.Drawing.Point(12, 1005)
        Me.chkEQ_3202.Name = "chkEQ_3202"
        Me.chkEQ_3202.Size = New System.Drawing.Size(310, 20)
        Me.chkEQ_3202.TabIndex = 117
        Me.chkEQ_3202.Tag = "3202"
        Me.chkEQ_3202.Text = "chkEQ_3202"
        Me.chkEQ_3202.UseVisualStyleBackColor = True
        '
        'chkEQ_3203
        '
        Me.chkEQ_3203.Location = New System.Drawing.Point(342, 1005)
        Me.chkEQ_3203.Name = "chkEQ_3203"
        Me.chkEQ_3203.Size = New System.Drawing.Size(310, 20)
        Me.chkEQ_3203.TabIndex = 118
        Me.chkEQ_3203.Tag = "3203"
        Me.chkEQ_3203.Text = "chkEQ_3203"
        Me.chkEQ_3203.UseVisualStyleBackColor = True
        '
        'chkEQ_3204
        '
        Me.chkEQ_3204.Location = New System.Drawing.Point(672, 1005)
        Me.chkEQ_3204.Name = "chkEQ_3204"
        Me.chkEQ_3204.Size = New System.Drawing.Size(310, 20)
        Me.chkEQ_3204.TabIndex = 119
        Me.chkEQ_3204.Tag = "3204"
        Me.chkEQ_3204.Text = "chkEQ_3204"
        Me.chkEQ_3204.UseVisualStyleBackColor = True
        '
        'chkEQ_3205
        '
        Me.chkEQ_3205.Location = New System.Drawing.Point(12, 1035)
        Me.chkEQ_3205.Name = "chkEQ_3205"
        Me.chkEQ_3205.Size = New System.Drawing.Size(310, 20)
        Me.chkEQ_3205.TabIndex = 120
        Me.chkEQ_3205.Tag = "3205"
        Me.chkEQ_3205.Text = "chkEQ_3205"
        Me.chkEQ_3205.UseVisualStyleBackColor = True
        '
        'chkGw3650_0
        '
        Me.chkGw3650_0.Location = New System.Drawing.Point(342, 1035)
        Me.chkGw3650_0.Name = "chkGw3650_0"
        Me.chkGw3650_0.Size = New System.Drawing.Size(310, 20)
        Me.chkGw3650_0.TabIndex = 121
        Me.chkGw3650_0.Tag = "0"
        Me.chkGw3650_0.Text = "chkGw3650_0"
        Me.chkGw3650_0.UseVisualStyleBackColor = True
        '
        'chkGw3650_1
        '
        Me.chkGw3650_1.Location = New System.Drawing.Point(672, 1035)
        Me.chkGw3650_1.Name = "chkGw3650_1"
        Me.chkGw3650_1.Size = New System.Drawing.Size(310, 20)
        Me.chkGw3650_1.TabIndex = 122
        Me.chkGw3650_1.Tag = "1"
        Me.chkGw3650_1.Text = "chkGw3650_1"
        Me.chkGw3650_1.UseVisualStyleBackColor = True
        '
        'chkGw3650_4
        '
        Me.chkGw3650_4.Location = New System.Drawing.Point(12, 1065)
        Me.chkGw3650_4.Name = "chkGw3650_4"
        Me.chkGw3650_4.Size = New System.Drawing.Size(310, 20)
        Me.chkGw3650_4.TabIndex = 123
        Me.chkGw3650_4.Tag = "4"
        Me.chkGw3650_4.Text = "chkGw3650_4"
        Me.chkGw3650_4.UseVisualStyleBackColor = True
        '
        'chkGw3650_5
        '
        Me.chkGw3650_5.Location = New System.Drawing.Point(342, 1065)
        Me.chkGw3650_5.Name = "chkGw3650_5"
        Me.chkGw3650_5.Size = New System.Drawing.Size(310, 20)
        Me.chkGw3650_5.TabIndex = 124
        Me.chkGw3650_5.Tag = "5"
        Me.chkGw3650_5.Text = "chkGw3650_5"
        Me.chkGw3650_5.UseVisualStyleBackColor = True
        '
        'chkGw3650_6
        '
        Me.chkGw3650_6.Location = New System.Drawing.Point(672, 1065)
        Me.chkGw3650_6.Name = "chkGw3650_6"
        Me.chkGw3650_6.Size = New System.Drawing.Size(310, 20)
        Me.chkGw3650_6.TabIndex = 125
        Me.chkGw3650_6.Tag = "6"
        Me.chkGw3650_6.Text = "chkGw3650_6"
        Me.chkGw3650_6.UseVisualStyleBackColor = True
        '
        'chkGw3650_2006
        '
        Me.chkGw3650_2006.Location = New System.Drawing.Point(12, 1095)
        Me.chkGw3650_2006.Name = "chkGw3650_2006"
        Me.chkGw3650_2006.Size = New System.Drawing.Size(310, 20)
        Me.chkGw3650_2006.TabIndex = 126
        Me.chkGw3650_2006.Tag = "2006"
        Me.chkGw3650_2006.Text = "chkGw3650_2006"
        Me.chkGw3650_2006.UseVisualStyleBackColor = True
        '
        'chkGw3650_Para_0
        '
        Me.chkGw3650_Para_0.Location = New System.Drawing.Point(342, 1095)
        Me.chkGw3650_Para_0.Name = "chkGw3650_Para_0"
        Me.chkGw3650_Para_0.Size = New System.Drawing.Size(310, 20)
        Me.chkGw3650_Para_0.TabIndex = 127
        Me.chkGw3650_Para_0.Tag = "0"
        Me.chkGw3650_Para_0.Text = "chkGw3650_Para_0"
        Me.chkGw3650_Para_0.UseVisualStyleBackColor = True
        '
        'chkGw3650_Para_1
        '
        Me.chkGw3650_Para_1.Location = New System.Drawing.Point(672, 1095)
        Me.chkGw3650_Para_1.Name = "chkGw3650_Para_1"
        Me.chkGw3650_Para_1.Size = New System.Drawing.Size(310, 20)
        Me.chkGw3650_Para_1.TabIndex = 128
        Me.chkGw3650_Para_1.Tag = "1"
        Me.chkGw3650_Para_1.Text = "chkGw3650_Para_1"
        Me.chkGw3650_Para_1.UseVisualStyleBackColor = True
        '
        'chkGw3650_Para_2
        '
        Me.chkGw3650_Para_2.Location = New System.Drawing.Point(12, 1125)
        Me.chkGw3650_Para_2.Name = "chkGw3650_Para_2"
        Me.chkGw3650_Para_2.Size = New System.Drawing.Size(310, 20)
        Me.chkGw3650_Para_2.TabIndex = 129
        Me.chkGw3650_Para_2.Tag = "2"
        Me.chkGw3650_Para_2.Text = "chkGw3650_Para_2"
        Me.chkGw3650_Para_2.UseVisualStyleBackColor = True
        '
        'chkGw3650_Para_3
        '
        Me.chkGw3650_Para_3.Location = New System.Drawing.Point(342, 1125)
        Me.chkGw3650_Para_3.Name = "chkGw3650_Para_3"
        Me.chkGw3650_Para_3.Size = New System.Drawing.Size(310, 20)
        Me.chkGw3650_Para_3.TabIndex = 130
        Me.chkGw3650_Para_3.Tag = "3"
        Me.chkGw3650_Para_3.Text = "chkGw3650_Para_3"
        Me.chkGw3650_Para_3.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbEQ_3193)
        Me.Panel1.Controls.Add(Me.rbEQ_3192)
        Me.Panel1.Controls.Add(Me.rbEQ_3191)
        Me.Panel1.Controls.Add(Me.rbEQ_3190)
        Me.Panel1.Location = New System.Drawing.Point(12, 1152)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(310, 26)
        Me.Panel1.TabIndex = 131
        '
        'rbEQ_3190
        '
        Me.rbEQ_3190.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3190.Name = "rbEQ_3190"
        Me.rbEQ_3190.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3190.TabIndex = 0
        Me.rbEQ_3190.TabStop = True
        Me.rbEQ_3190.Tag = "3190"
        Me.rbEQ_3190.Text = "rbEQ_3190"
        Me.rbEQ_3190.UseVisualStyleBackColor = True
        '
        'rbEQ_3191
        '
        Me.rbEQ_3191.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3191.Name = "rbEQ_3191"
        Me.rbEQ_3191.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3191.TabIndex = 1
        Me.rbEQ_3191.TabStop = True
        Me.rbEQ_3191.Tag = "3191"
        Me.rbEQ_3191.Text = "rbEQ_3191"
        Me.rbEQ_3191.UseVisualStyleBackColor = True
        '
        'rbEQ_3192
        '
        Me.rbEQ_3192.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3192.Name = "rbEQ_3192"
        Me.rbEQ_3192.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3192.TabIndex = 2
        Me.rbEQ_3192.TabStop = True
        Me.rbEQ_3192.Tag = "3192"
        Me.rbEQ_3192.Text = "rbEQ_3192"
        Me.rbEQ_3192.UseVisualStyleBackColor = True
        '
        'rbEQ_3193
        '
        Me.rbEQ_3193.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3193.Name = "rbEQ_3193"
        Me.rbEQ_3193.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3193.TabIndex = 3
        Me.rbEQ_3193.TabStop = True
        Me.rbEQ_3193.Tag = "3193"
        Me.rbEQ_3193.Text = "rbEQ_3193"
        Me.rbEQ_3193.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rbEQ_3197)
        Me.Panel2.Controls.Add(Me.rbEQ_3196)
        Me.Panel2.Controls.Add(Me.rbEQ_3195)
        Me.Panel2.Controls.Add(Me.rbEQ_3194)
        Me.Panel2.Location = New System.Drawing.Point(342, 1152)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(310, 26)
        Me.Panel2.TabIndex = 132
        '
        'rbEQ_3194
        '
        Me.rbEQ_3194.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3194.Name = "rbEQ_3194"
        Me.rbEQ_3194.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3194.TabIndex = 0
        Me.rbEQ_3194.TabStop = True
        Me.rbEQ_3194.Tag = "3194"
        Me.rbEQ_3194.Text = "rbEQ_3194"
        Me.rbEQ_3194.UseVisualStyleBackColor = True
        '
        'rbEQ_3195
        '
        Me.rbEQ_3195.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3195.Name = "rbEQ_3195"
        Me.rbEQ_3195.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3195.TabIndex = 1
        Me.rbEQ_3195.TabStop = True
        Me.rbEQ_3195.Tag = "3195"
        Me.rbEQ_3195.Text = "rbEQ_3195"
        Me.rbEQ_3195.UseVisualStyleBackColor = True
        '
        'rbEQ_3196
        '
        Me.rbEQ_3196.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3196.Name = "rbEQ_3196"
        Me.rbEQ_3196.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3196.TabIndex = 2
        Me.rbEQ_3196.TabStop = True
        Me.rbEQ_3196.Tag = "3196"
        Me.rbEQ_3196.Text = "rbEQ_3196"
        Me.rbEQ_3196.UseVisualStyleBackColor = True
        '
        'rbEQ_3197
        '
        Me.rbEQ_3197.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3197.Name = "rbEQ_3197"
        Me.rbEQ_3197.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3197.TabIndex = 3
        Me.rbEQ_3197.TabStop = True
        Me.rbEQ_3197.Tag = "3197"
        Me.rbEQ_3197.Text = "rbEQ_3197"
        Me.rbEQ_3197.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rbEQ_3201)
        Me.Panel3.Controls.Add(Me.rbEQ_3200)
        Me.Panel3.Controls.Add(Me.rbEQ_3199)
        Me.Panel3.Controls.Add(Me.rbEQ_3198)
        Me.Panel3.Location = New System.Drawing.Point(672, 1152)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(310, 26)
        Me.Panel3.TabIndex = 133
        '
        'rbEQ_3198
        '
        Me.rbEQ_3198.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3198.Name = "rbEQ_3198"
        Me.rbEQ_3198.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3198.TabIndex = 0
        Me.rbEQ_3198.TabStop = True
        Me.rbEQ_3198.Tag = "3198"
        Me.rbEQ_3198.Text = "rbEQ_3198"
        Me.rbEQ_3198.UseVisualStyleBackColor = True
        '
        'rbEQ_3199
        '
        Me.rbEQ_3199.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3199.Name = "rbEQ_3199"
        Me.rbEQ_3199.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3199.TabIndex = 1
        Me.rbEQ_3199.TabStop = True
        Me.rbEQ_3199.Tag = "3199"
        Me.rbEQ_3199.Text = "rbEQ_3199"
        Me.rbEQ_3199.UseVisualStyleBackColor = True
        '
        'rbEQ_3200
        '
        Me.rbEQ_3200.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3200.Name = "rbEQ_3200"
        Me.rbEQ_3200.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3200.TabIndex = 2
        Me.rbEQ_3200.TabStop = True
        Me.rbEQ_3200.Tag = "3200"
        Me.rbEQ_3200.Text = "rbEQ_3200"
        Me.rbEQ_3200.UseVisualStyleBackColor = True
        '
        'rbEQ_3201
        '
        Me.rbEQ_3201.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3201.Name = "rbEQ_3201"
        Me.rbEQ_3201.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3201.TabIndex = 3
        Me.rbEQ_3201.TabStop = True
        Me.rbEQ_3201.Tag = "3201"
        Me.rbEQ_3201.Text = "rbEQ_3201"
        Me.rbEQ_3201.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.rbEQ_3205)
        Me.Panel4.Controls.Add(Me.rbEQ_3204)
        Me.Panel4.Controls.Add(Me.rbEQ_3203)
        Me.Panel4.Controls.Add(Me.rbEQ_3202)
        Me.Panel4.Location = New System.Drawing.Point(12, 1182)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(310, 26)
        Me.Panel4.TabIndex = 134
        '
        'rbEQ_3202
        '
        Me.rbEQ_3202.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3202.Name = "rbEQ_3202"
        Me.rbEQ_3202.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3202.TabIndex = 0
        Me.rbEQ_3202.TabStop = True
        Me.rbEQ_3202.Tag = "3202"
        Me.rbEQ_3202.Text = "rbEQ_3202"
        Me.rbEQ_3202.UseVisualStyleBackColor = True
        '
        'rbEQ_3203
        '
        Me.rbEQ_3203.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3203.Name = "rbEQ_3203"
        Me.rbEQ_3203.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3203.TabIndex = 1
        Me.rbEQ_3203.TabStop = True
        Me.rbEQ_3203.Tag = "3203"
        Me.rbEQ_3203.Text = "rbEQ_3203"
        Me.rbEQ_3203.UseVisualStyleBackColor = True
        '
        'rbEQ_3204
        '
        Me.rbEQ_3204.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3204.Name = "rbEQ_3204"
        Me.rbEQ_3204.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3204.TabIndex = 2
        Me.rbEQ_3204.TabStop = True
        Me.rbEQ_3204.Tag = "3204"
        Me.rbEQ_3204.Text = "rbEQ_3204"
        Me.rbEQ_3204.UseVisualStyleBackColor = True
        '
        'rbEQ_3205
        '
        Me.rbEQ_3205.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3205.Name = "rbEQ_3205"
        Me.rbEQ_3205.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3205.TabIndex = 3
        Me.rbEQ_3205.TabStop = True
        Me.rbEQ_3205.Tag = "3205"
        Me.rbEQ_3205.Text = "rbEQ_3205"
        Me.rbEQ_3205.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.rbEQ_3209)
        Me.Panel5.Controls.Add(Me.rbEQ_3208)
        Me.Panel5.Controls.Add(Me.rbEQ_3207)
        Me.Panel5.Controls.Add(Me.rbEQ_3206)
        Me.Panel5.Location = New System.Drawing.Point(342, 1182)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(310, 26)
        Me.Panel5.TabIndex = 135
        '
        'rbEQ_3206
        '
        Me.rbEQ_3206.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3206.Name = "rbEQ_3206"
        Me.rbEQ_3206.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3206.TabIndex = 0
        Me.rbEQ_3206.TabStop = True
        Me.rbEQ_3206.Tag = "3206"
        Me.rbEQ_3206.Text = "rbEQ_3206"
        Me.rbEQ_3206.UseVisualStyleBackColor = True
        '
        'rbEQ_3207
        '
        Me.rbEQ_3207.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3207.Name = "rbEQ_3207"
        Me.rbEQ_3207.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3207.TabIndex = 1
        Me.rbEQ_3207.TabStop = True
        Me.rbEQ_3207.Tag = "3207"
        Me.rbEQ_3207.Text = "rbEQ_3207"
        Me.rbEQ_3207.UseVisualStyleBackColor = True
        '
        'rbEQ_3208
        '
        Me.rbEQ_3208.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3208.Name = "rbEQ_3208"
        Me.rbEQ_3208.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3208.TabIndex = 2
        Me.rbEQ_3208.TabStop = True
        Me.rbEQ_3208.Tag = "3208"
        Me.rbEQ_3208.Text = "rbEQ_3208"
        Me.rbEQ_3208.UseVisualStyleBackColor = True
        '
        'rbEQ_3209
        '
        Me.rbEQ_3209.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3209.Name = "rbEQ_3209"
        Me.rbEQ_3209.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3209.TabIndex = 3
        Me.rbEQ_3209.TabStop = True
        Me.rbEQ_3209.Tag = "3209"
        Me.rbEQ_3209.Text = "rbEQ_3209"
        Me.rbEQ_3209.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.rbEQ_3213)
        Me.Panel6.Controls.Add(Me.rbEQ_3212)
        Me.Panel6.Controls.Add(Me.rbEQ_3211)
        Me.Panel6.Controls.Add(Me.rbEQ_3210)
        Me.Panel6.Location = New System.Drawing.Point(672, 1182)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(310, 26)
        Me.Panel6.TabIndex = 136
        '
        'rbEQ_3210
        '
        Me.rbEQ_3210.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3210.Name = "rbEQ_3210"
        Me.rbEQ_3210.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3210.TabIndex = 0
        Me.rbEQ_3210.TabStop = True
        Me.rbEQ_3210.Tag = "3210"
        Me.rbEQ_3210.Text = "rbEQ_3210"
        Me.rbEQ_3210.UseVisualStyleBackColor = True
        '
        'rbEQ_3211
        '
        Me.rbEQ_3211.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3211.Name = "rbEQ_3211"
        Me.rbEQ_3211.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3211.TabIndex = 1
        Me.rbEQ_3211.TabStop = True
        Me.rbEQ_3211.Tag = "3211"
        Me.rbEQ_3211.Text = "rbEQ_3211"
        Me.rbEQ_3211.UseVisualStyleBackColor = True
        '
        'rbEQ_3212
        '
        Me.rbEQ_3212.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3212.Name = "rbEQ_3212"
        Me.rbEQ_3212.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3212.TabIndex = 2
        Me.rbEQ_3212.TabStop = True
        Me.rbEQ_3212.Tag = "3212"
        Me.rbEQ_3212.Text = "rbEQ_3212"
        Me.rbEQ_3212.UseVisualStyleBackColor = True
        '
        'rbEQ_3213
        '
        Me.rbEQ_3213.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3213.Name = "rbEQ_3213"
        Me.rbEQ_3213.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3213.TabIndex = 3
        Me.rbEQ_3213.TabStop = True
        Me.rbEQ_3213.Tag = "3213"
        Me.rbEQ_3213.Text = "rbEQ_3213"
        Me.rbEQ_3213.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.rbEQ_3217)
        Me.Panel7.Controls.Add(Me.rbEQ_3216)
        Me.Panel7.Controls.Add(Me.rbEQ_3215)
        Me.Panel7.Controls.Add(Me.rbEQ_3214)
        Me.Panel7.Location = New System.Drawing.Point(12, 1212)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(310, 26)
        Me.Panel7.TabIndex = 137
        '
        'rbEQ_3214
        '
        Me.rbEQ_3214.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3214.Name = "rbEQ_3214"
        Me.rbEQ_3214.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3214.TabIndex = 0
        Me.rbEQ_3214.TabStop = True
        Me.rbEQ_3214.Tag = "3214"
        Me.rbEQ_3214.Text = "rbEQ_3214"
        Me.rbEQ_3214.UseVisualStyleBackColor = True
        '
        'rbEQ_3215
        '
        Me.rbEQ_3215.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3215.Name = "rbEQ_3215"
        Me.rbEQ_3215.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3215.TabIndex = 1
        Me.rbEQ_3215.TabStop = True
        Me.rbEQ_3215.Tag = "3215"
        Me.rbEQ_3215.Text = "rbEQ_3215"
        Me.rbEQ_3215.UseVisualStyleBackColor = True
        '
        'rbEQ_3216
        '
        Me.rbEQ_3216.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3216.Name = "rbEQ_3216"
        Me.rbEQ_3216.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3216.TabIndex = 2
        Me.rbEQ_3216.TabStop = True
        Me.rbEQ_3216.Tag = "3216"
        Me.rbEQ_3216.Text = "rbEQ_3216"
        Me.rbEQ_3216.UseVisualStyleBackColor = True
        '
        'rbEQ_3217
        '
        Me.rbEQ_3217.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3217.Name = "rbEQ_3217"
        Me.rbEQ_3217.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3217.TabIndex = 3
        Me.rbEQ_3217.TabStop = True
        Me.rbEQ_3217.Tag = "3217"
        Me.rbEQ_3217.Text = "rbEQ_3217"
        Me.rbEQ_3217.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.rbEQ_3221)
        Me.Panel8.Controls.Add(Me.rbEQ_3220)
        Me.Panel8.Controls.Add(Me.rbEQ_3219)
        Me.Panel8.Controls.Add(Me.rbEQ_3218)
        Me.Panel8.Location = New System.Drawing.Point(342, 1212)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(310, 26)
        Me.Panel8.TabIndex = 138
        '
        'rbEQ_3218
        '
        Me.rbEQ_3218.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3218.Name = "rbEQ_3218"
        Me.rbEQ_3218.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3218.TabIndex = 0
        Me.rbEQ_3218.TabStop = True
        Me.rbEQ_3218.Tag = "3218"
        Me.rbEQ_3218.Text = "rbEQ_3218"
        Me.rbEQ_3218.UseVisualStyleBackColor = True
        '
        'rbEQ_3219
        '
        Me.rbEQ_3219.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3219.Name = "rbEQ_3219"
        Me.rbEQ_3219.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3219.TabIndex = 1
        Me.rbEQ_3219.TabStop = True
        Me.rbEQ_3219.Tag = "3219"
        Me.rbEQ_3219.Text = "rbEQ_3219"
        Me.rbEQ_3219.UseVisualStyleBackColor = True
        '
        'rbEQ_3220
        '
        Me.rbEQ_3220.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3220.Name = "rbEQ_3220"
        Me.rbEQ_3220.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3220.TabIndex = 2
        Me.rbEQ_3220.TabStop = True
        Me.rbEQ_3220.Tag = "3220"
        Me.rbEQ_3220.Text = "rbEQ_3220"
        Me.rbEQ_3220.UseVisualStyleBackColor = True
        '
        'rbEQ_3221
        '
        Me.rbEQ_3221.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3221.Name = "rbEQ_3221"
        Me.rbEQ_3221.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3221.TabIndex = 3
        Me.rbEQ_3221.TabStop = True
        Me.rbEQ_3221.Tag = "3221"
        Me.rbEQ_3221.Text = "rbEQ_3221"
        Me.rbEQ_3221.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.rbEQ_3225)
        Me.Panel9.Controls.Add(Me.rbEQ_3224)
        Me.Panel9.Controls.Add(Me.rbEQ_3223)
        Me.Panel9.Controls.Add(Me.rbEQ_3222)
        Me.Panel9.Location = New System.Drawing.Point(672, 1212)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(310, 26)
        Me.Panel9.TabIndex = 139
        '
        'rbEQ_3222
        '
        Me.rbEQ_3222.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3222.Name = "rbEQ_3222"
        Me.rbEQ_3222.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3222.TabIndex = 0
        Me.rbEQ_3222.TabStop = True
        Me.rbEQ_3222.Tag = "3222"
        Me.rbEQ_3222.Text = "rbEQ_3222"
        Me.rbEQ_3222.UseVisualStyleBackColor = True
        '
        'rbEQ_3223
        '
        Me.rbEQ_3223.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3223.Name = "rbEQ_3223"
        Me.rbEQ_3223.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3223.TabIndex = 1
        Me.rbEQ_3223.TabStop = True
        Me.rbEQ_3223.Tag = "3223"
        Me.rbEQ_3223.Text = "rbEQ_3223"
        Me.rbEQ_3223.UseVisualStyleBackColor = True
        '
        'rbEQ_3224
        '
        Me.rbEQ_3224.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3224.Name = "rbEQ_3224"
        Me.rbEQ_3224.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3224.TabIndex = 2
        Me.rbEQ_3224.TabStop = True
        Me.rbEQ_3224.Tag = "3224"
        Me.rbEQ_3224.Text = "rbEQ_3224"
        Me.rbEQ_3224.UseVisualStyleBackColor = True
        '
        'rbEQ_3225
        '
        Me.rbEQ_3225.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3225.Name = "rbEQ_3225"
        Me.rbEQ_3225.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3225.TabIndex = 3
        Me.rbEQ_3225.TabStop = True
        Me.rbEQ_3225.Tag = "3225"
        Me.rbEQ_3225.Text = "rbEQ_3225"
        Me.rbEQ_3225.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.rbEQ_3229)
        Me.Panel10.Controls.Add(Me.rbEQ_3228)
        Me.Panel10.Controls.Add(Me.rbEQ_3227)
        Me.Panel10.Controls.Add(Me.rbEQ_3226)
        Me.Panel10.Location = New System.Drawing.Point(12, 1242)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(310, 26)
        Me.Panel10.TabIndex = 140
        '
        'rbEQ_3226
        '
        Me.rbEQ_3226.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3226.Name = "rbEQ_3226"
        Me.rbEQ_3226.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3226.TabIndex = 0
        Me.rbEQ_3226.TabStop = True
        Me.rbEQ_3226.Tag = "3226"
        Me.rbEQ_3226.Text = "rbEQ_3226"
        Me.rbEQ_3226.UseVisualStyleBackColor = True
        '
        'rbEQ_3227
        '
        Me.rbEQ_3227.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3227.Name = "rbEQ_3227"
        Me.rbEQ_3227.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3227.TabIndex = 1
        Me.rbEQ_3227.TabStop = True
        Me.rbEQ_3227.Tag = "3227"
        Me.rbEQ_3227.Text = "rbEQ_3227"
        Me.rbEQ_3227.UseVisualStyleBackColor = True
        '
        'rbEQ_3228
        '
        Me.rbEQ_3228.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3228.Name = "rbEQ_3228"
        Me.rbEQ_3228.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3228.TabIndex = 2
        Me.rbEQ_3228.TabStop = True
        Me.rbEQ_3228.Tag = "3228"
        Me.rbEQ_3228.Text = "rbEQ_3228"
        Me.rbEQ_3228.UseVisualStyleBackColor = True
        '
        'rbEQ_3229
        '
        Me.rbEQ_3229.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3229.Name = "rbEQ_3229"
        Me.rbEQ_3229.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3229.TabIndex = 3
        Me.rbEQ_3229.TabStop = True
        Me.rbEQ_3229.Tag = "3229"
        Me.rbEQ_3229.Text = "rbEQ_3229"
        Me.rbEQ_3229.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.rbEQ_3233)
        Me.Panel11.Controls.Add(Me.rbEQ_3232)
        Me.Panel11.Controls.Add(Me.rbEQ_3231)
        Me.Panel11.Controls.Add(Me.rbEQ_3230)
        Me.Panel11.Location = New System.Drawing.Point(342, 1242)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(310, 26)
        Me.Panel11.TabIndex = 141
        '
        'rbEQ_3230
        '
        Me.rbEQ_3230.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3230.Name = "rbEQ_3230"
        Me.rbEQ_3230.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3230.TabIndex = 0
        Me.rbEQ_3230.TabStop = True
        Me.rbEQ_3230.Tag = "3230"
        Me.rbEQ_3230.Text = "rbEQ_3230"
        Me.rbEQ_3230.UseVisualStyleBackColor = True
        '
        'rbEQ_3231
        '
        Me.rbEQ_3231.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3231.Name = "rbEQ_3231"
        Me.rbEQ_3231.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3231.TabIndex = 1
        Me.rbEQ_3231.TabStop = True
        Me.rbEQ_3231.Tag = "3231"
        Me.rbEQ_3231.Text = "rbEQ_3231"
        Me.rbEQ_3231.UseVisualStyleBackColor = True
        '
        'rbEQ_3232
        '
        Me.rbEQ_3232.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3232.Name = "rbEQ_3232"
        Me.rbEQ_3232.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3232.TabIndex = 2
        Me.rbEQ_3232.TabStop = True
        Me.rbEQ_3232.Tag = "3232"
        Me.rbEQ_3232.Text = "rbEQ_3232"
        Me.rbEQ_3232.UseVisualStyleBackColor = True
        '
        'rbEQ_3233
        '
        Me.rbEQ_3233.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3233.Name = "rbEQ_3233"
        Me.rbEQ_3233.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3233.TabIndex = 3
        Me.rbEQ_3233.TabStop = True
        Me.rbEQ_3233.Tag = "3233"
        Me.rbEQ_3233.Text = "rbEQ_3233"
        Me.rbEQ_3233.UseVisualStyleBackColor = True
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.rbEQ_3237)
        Me.Panel12.Controls.Add(Me.rbEQ_3236)
        Me.Panel12.Controls.Add(Me.rbEQ_3235)
        Me.Panel12.Controls.Add(Me.rbEQ_3234)
        Me.Panel12.Location = New System.Drawing.Point(672, 1242)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(310, 26)
        Me.Panel12.TabIndex = 142
        '
        'rbEQ_3234
        '
        Me.rbEQ_3234.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3234.Name = "rbEQ_3234"
        Me.rbEQ_3234.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3234.TabIndex = 0
        Me.rbEQ_3234.TabStop = True
        Me.rbEQ_3234.Tag = "3234"
        Me.rbEQ_3234.Text = "rbEQ_3234"
        Me.rbEQ_3234.UseVisualStyleBackColor = True
        '
        'rbEQ_3235
        '
        Me.rbEQ_3235.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3235.Name = "rbEQ_3235"
        Me.rbEQ_3235.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3235.TabIndex = 1
        Me.rbEQ_3235.TabStop = True
        Me.rbEQ_3235.Tag = "3235"
        Me.rbEQ_3235.Text = "rbEQ_3235"
        Me.rbEQ_3235.UseVisualStyleBackColor = True
        '
        'rbEQ_3236
        '
        Me.rbEQ_3236.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3236.Name = "rbEQ_3236"
        Me.rbEQ_3236.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3236.TabIndex = 2
        Me.rbEQ_3236.TabStop = True
        Me.rbEQ_3236.Tag = "3236"
        Me.rbEQ_3236.Text = "rbEQ_3236"
        Me.rbEQ_3236.UseVisualStyleBackColor = True
        '
        'rbEQ_3237
        '
        Me.rbEQ_3237.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3237.Name = "rbEQ_3237"
        Me.rbEQ_3237.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3237.TabIndex = 3
        Me.rbEQ_3237.TabStop = True
        Me.rbEQ_3237.Tag = "3237"
        Me.rbEQ_3237.Text = "rbEQ_3237"
        Me.rbEQ_3237.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.rbEQ_3241)
        Me.Panel13.Controls.Add(Me.rbEQ_3240)
        Me.Panel13.Controls.Add(Me.rbEQ_3239)
        Me.Panel13.Controls.Add(Me.rbEQ_3238)
        Me.Panel13.Location = New System.Drawing.Point(12, 1272)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(310, 26)
        Me.Panel13.TabIndex = 143
        '
        'rbEQ_3238
        '
        Me.rbEQ_3238.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3238.Name = "rbEQ_3238"
        Me.rbEQ_3238.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3238.TabIndex = 0
        Me.rbEQ_3238.TabStop = True
        Me.rbEQ_3238.Tag = "3238"
        Me.rbEQ_3238.Text = "rbEQ_3238"
        Me.rbEQ_3238.UseVisualStyleBackColor = True
        '
        'rbEQ_3239
        '
        Me.rbEQ_3239.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3239.Name = "rbEQ_3239"
        Me.rbEQ_3239.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3239.TabIndex = 1
        Me.rbEQ_3239.TabStop = True
        Me.rbEQ_3239.Tag = "3239"
        Me.rbEQ_3239.Text = "rbEQ_3239"
        Me.rbEQ_3239.UseVisualStyleBackColor = True
        '
        'rbEQ_3240
        '
        Me.rbEQ_3240.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3240.Name = "rbEQ_3240"
        Me.rbEQ_3240.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3240.TabIndex = 2
        Me.rbEQ_3240.TabStop = True
        Me.rbEQ_3240.Tag = "3240"
        Me.rbEQ_3240.Text = "rbEQ_3240"
        Me.rbEQ_3240.UseVisualStyleBackColor = True
        '
        'rbEQ_3241
        '
        Me.rbEQ_3241.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3241.Name = "rbEQ_3241"
        Me.rbEQ_3241.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3241.TabIndex = 3
        Me.rbEQ_3241.TabStop = True
        Me.rbEQ_3241.Tag = "3241"
        Me.rbEQ_3241.Text = "rbEQ_3241"
        Me.rbEQ_3241.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.rbEQ_3245)
        Me.Panel14.Controls.Add(Me.rbEQ_3244)
        Me.Panel14.Controls.Add(Me.rbEQ_3243)
        Me.Panel14.Controls.Add(Me.rbEQ_3242)
        Me.Panel14.Location = New System.Drawing.Point(342, 1272)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(310, 26)
        Me.Panel14.TabIndex = 144
        '
        'rbEQ_3242
        '
        Me.rbEQ_3242.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3242.Name = "rbEQ_3242"
        Me.rbEQ_3242.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3242.TabIndex = 0
        Me.rbEQ_3242.TabStop = True
        Me.rbEQ_3242.Tag = "3242"
        Me.rbEQ_3242.Text = "rbEQ_3242"
        Me.rbEQ_3242.UseVisualStyleBackColor = True
        '
        'rbEQ_3243
        '
        Me.rbEQ_3243.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3243.Name = "rbEQ_3243"
        Me.rbEQ_3243.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3243.TabIndex = 1
        Me.rbEQ_3243.TabStop = True
        Me.rbEQ_3243.Tag = "3243"
        Me.rbEQ_3243.Text = "rbEQ_3243"
        Me.rbEQ_3243.UseVisualStyleBackColor = True
        '
        'rbEQ_3244
        '
        Me.rbEQ_3244.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3244.Name = "rbEQ_3244"
        Me.rbEQ_3244.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3244.TabIndex = 2
        Me.rbEQ_3244.TabStop = True
        Me.rbEQ_3244.Tag = "3244"
        Me.rbEQ_3244.Text = "rbEQ_3244"
        Me.rbEQ_3244.UseVisualStyleBackColor = True
        '
        'rbEQ_3245
        '
        Me.rbEQ_3245.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3245.Name = "rbEQ_3245"
        Me.rbEQ_3245.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3245.TabIndex = 3
        Me.rbEQ_3245.TabStop = True
        Me.rbEQ_3245.Tag = "3245"
        Me.rbEQ_3245.Text = "rbEQ_3245"
        Me.rbEQ_3245.UseVisualStyleBackColor = True
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.rbEQ_3249)
        Me.Panel15.Controls.Add(Me.rbEQ_3248)
        Me.Panel15.Controls.Add(Me.rbEQ_3247)
        Me.Panel15.Controls.Add(Me.rbEQ_3246)
        Me.Panel15.Location = New System.Drawing.Point(672, 1272)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(310, 26)
        Me.Panel15.TabIndex = 145
        '
        'rbEQ_3246
        '
        Me.rbEQ_3246.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3246.Name = "rbEQ_3246"
        Me.rbEQ_3246.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3246.TabIndex = 0
        Me.rbEQ_3246.TabStop = True
        Me.rbEQ_3246.Tag = "3246"
        Me.rbEQ_3246.Text = "rbEQ_3246"
        Me.rbEQ_3246.UseVisualStyleBackColor = True
        '
        'rbEQ_3247
        '
        Me.rbEQ_3247.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3247.Name = "rbEQ_3247"
        Me.rbEQ_3247.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3247.TabIndex = 1
        Me.rbEQ_3247.TabStop = True
        Me.rbEQ_3247.Tag = "3247"
        Me.rbEQ_3247.Text = "rbEQ_3247"
        Me.rbEQ_3247.UseVisualStyleBackColor = True
        '
        'rbEQ_3248
        '
        Me.rbEQ_3248.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3248.Name = "rbEQ_3248"
        Me.rbEQ_3248.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3248.TabIndex = 2
        Me.rbEQ_3248.TabStop = True
        Me.rbEQ_3248.Tag = "3248"
        Me.rbEQ_3248.Text = "rbEQ_3248"
        Me.rbEQ_3248.UseVisualStyleBackColor = True
        '
        'rbEQ_3249
        '
        Me.rbEQ_3249.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3249.Name = "rbEQ_3249"
        Me.rbEQ_3249.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3249.TabIndex = 3
        Me.rbEQ_3249.TabStop = True
        Me.rbEQ_3249.Tag = "3249"
        Me.rbEQ_3249.Text = "rbEQ_3249"
        Me.rbEQ_3249.UseVisualStyleBackColor = True
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.rbEQ_3253)
        Me.Panel16.Controls.Add(Me.rbEQ_3252)
        Me.Panel16.Controls.Add(Me.rbEQ_3251)
        Me.Panel16.Controls.Add(Me.rbEQ_3250)
        Me.Panel16.Location = New System.Drawing.Point(12, 1302)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(310, 26)
        Me.Panel16.TabIndex = 146
        '
        'rbEQ_3250
        '
        Me.rbEQ_3250.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3250.Name = "rbEQ_3250"
        Me.rbEQ_3250.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3250.TabIndex = 0
        Me.rbEQ_3250.TabStop = True
        Me.rbEQ_3250.Tag = "3250"
        Me.rbEQ_3250.Text = "rbEQ_3250"
        Me.rbEQ_3250.UseVisualStyleBackColor = True
        '
        'rbEQ_3251
        '
        Me.rbEQ_3251.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3251.Name = "rbEQ_3251"
        Me.rbEQ_3251.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3251.TabIndex = 1
        Me.rbEQ_3251.TabStop = True
        Me.rbEQ_3251.Tag = "3251"
        Me.rbEQ_3251.Text = "rbEQ_3251"
        Me.rbEQ_3251.UseVisualStyleBackColor = True
        '
        'rbEQ_3252
        '
        Me.rbEQ_3252.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3252.Name = "rbEQ_3252"
        Me.rbEQ_3252.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3252.TabIndex = 2
        Me.rbEQ_3252.TabStop = True
        Me.rbEQ_3252.Tag = "3252"
        Me.rbEQ_3252.Text = "rbEQ_3252"
        Me.rbEQ_3252.UseVisualStyleBackColor = True
        '
        'rbEQ_3253
        '
        Me.rbEQ_3253.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3253.Name = "rbEQ_3253"
        Me.rbEQ_3253.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3253.TabIndex = 3
        Me.rbEQ_3253.TabStop = True
        Me.rbEQ_3253.Tag = "3253"
        Me.rbEQ_3253.Text = "rbEQ_3253"
        Me.rbEQ_3253.UseVisualStyleBackColor = True
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.rbEQ_3257)
        Me.Panel17.Controls.Add(Me.rbEQ_3256)
        Me.Panel17.Controls.Add(Me.rbEQ_3255)
        Me.Panel17.Controls.Add(Me.rbEQ_3254)
        Me.Panel17.Location = New System.Drawing.Point(342, 1302)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(310, 26)
        Me.Panel17.TabIndex = 147
        '
        'rbEQ_3254
        '
        Me.rbEQ_3254.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3254.Name = "rbEQ_3254"
        Me.rbEQ_3254.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3254.TabIndex = 0
        Me.rbEQ_3254.TabStop = True
        Me.rbEQ_3254.Tag = "3254"
        Me.rbEQ_3254.Text = "rbEQ_3254"
        Me.rbEQ_3254.UseVisualStyleBackColor = True
        '
        'rbEQ_3255
        '
        Me.rbEQ_3255.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3255.Name = "rbEQ_3255"
        Me.rbEQ_3255.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3255.TabIndex = 1
        Me.rbEQ_3255.TabStop = True
        Me.rbEQ_3255.Tag = "3255"
        Me.rbEQ_3255.Text = "rbEQ_3255"
        Me.rbEQ_3255.UseVisualStyleBackColor = True
        '
        'rbEQ_3256
        '
        Me.rbEQ_3256.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3256.Name = "rbEQ_3256"
        Me.rbEQ_3256.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3256.TabIndex = 2
        Me.rbEQ_3256.TabStop = True
        Me.rbEQ_3256.Tag = "3256"
        Me.rbEQ_3256.Text = "rbEQ_3256"
        Me.rbEQ_3256.UseVisualStyleBackColor = True
        '
        'rbEQ_3257
        '
        Me.rbEQ_3257.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3257.Name = "rbEQ_3257"
        Me.rbEQ_3257.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3257.TabIndex = 3
        Me.rbEQ_3257.TabStop = True
        Me.rbEQ_3257.Tag = "3257"
        Me.rbEQ_3257.Text = "rbEQ_3257"
        Me.rbEQ_3257.UseVisualStyleBackColor = True
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.rbEQ_3261)
        Me.Panel18.Controls.Add(Me.rbEQ_3260)
        Me.Panel18.Controls.Add(Me.rbEQ_3259)
        Me.Panel18.Controls.Add(Me.rbEQ_3258)
        Me.Panel18.Location = New System.Drawing.Point(672, 1302)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(310, 26)
        Me.Panel18.TabIndex = 148
        '
        'rbEQ_3258
        '
        Me.rbEQ_3258.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3258.Name = "rbEQ_3258"
        Me.rbEQ_3258.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3258.TabIndex = 0
        Me.rbEQ_3258.TabStop = True
        Me.rbEQ_3258.Tag = "3258"
        Me.rbEQ_3258.Text = "rbEQ_3258"
        Me.rbEQ_3258.UseVisualStyleBackColor = True
        '
        'rbEQ_3259
        '
        Me.rbEQ_3259.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3259.Name = "rbEQ_3259"
        Me.rbEQ_3259.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3259.TabIndex = 1
        Me.rbEQ_3259.TabStop = True
        Me.rbEQ_3259.Tag = "3259"
        Me.rbEQ_3259.Text = "rbEQ_3259"
        Me.rbEQ_3259.UseVisualStyleBackColor = True
        '
        'rbEQ_3260
        '
        Me.rbEQ_3260.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3260.Name = "rbEQ_3260"
        Me.rbEQ_3260.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3260.TabIndex = 2
        Me.rbEQ_3260.TabStop = True
        Me.rbEQ_3260.Tag = "3260"
        Me.rbEQ_3260.Text = "rbEQ_3260"
        Me.rbEQ_3260.UseVisualStyleBackColor = True
        '
        'rbEQ_3261
        '
        Me.rbEQ_3261.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3261.Name = "rbEQ_3261"
        Me.rbEQ_3261.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3261.TabIndex = 3
        Me.rbEQ_3261.TabStop = True
        Me.rbEQ_3261.Tag = "3261"
        Me.rbEQ_3261.Text = "rbEQ_3261"
        Me.rbEQ_3261.UseVisualStyleBackColor = True
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.rbEQ_3265)
        Me.Panel19.Controls.Add(Me.rbEQ_3264)
        Me.Panel19.Controls.Add(Me.rbEQ_3263)
        Me.Panel19.Controls.Add(Me.rbEQ_3262)
        Me.Panel19.Location = New System.Drawing.Point(12, 1332)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(310, 26)
        Me.Panel19.TabIndex = 149
        '
        'rbEQ_3262
        '
        Me.rbEQ_3262.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3262.Name = "rbEQ_3262"
        Me.rbEQ_3262.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3262.TabIndex = 0
        Me.rbEQ_3262.TabStop = True
        Me.rbEQ_3262.Tag = "3262"
        Me.rbEQ_3262.Text = "rbEQ_3262"
        Me.rbEQ_3262.UseVisualStyleBackColor = True
        '
        'rbEQ_3263
        '
        Me.rbEQ_3263.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3263.Name = "rbEQ_3263"
        Me.rbEQ_3263.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3263.TabIndex = 1
        Me.rbEQ_3263.TabStop = True
        Me.rbEQ_3263.Tag = "3263"
        Me.rbEQ_3263.Text = "rbEQ_3263"
        Me.rbEQ_3263.UseVisualStyleBackColor = True
        '
        'rbEQ_3264
        '
        Me.rbEQ_3264.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3264.Name = "rbEQ_3264"
        Me.rbEQ_3264.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3264.TabIndex = 2
        Me.rbEQ_3264.TabStop = True
        Me.rbEQ_3264.Tag = "3264"
        Me.rbEQ_3264.Text = "rbEQ_3264"
        Me.rbEQ_3264.UseVisualStyleBackColor = True
        '
        'rbEQ_3265
        '
        Me.rbEQ_3265.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3265.Name = "rbEQ_3265"
        Me.rbEQ_3265.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3265.TabIndex = 3
        Me.rbEQ_3265.TabStop = True
        Me.rbEQ_3265.Tag = "3265"
        Me.rbEQ_3265.Text = "rbEQ_3265"
        Me.rbEQ_3265.UseVisualStyleBackColor = True
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.rbEQ_3269)
        Me.Panel20.Controls.Add(Me.rbEQ_3268)
        Me.Panel20.Controls.Add(Me.rbEQ_3267)
        Me.Panel20.Controls.Add(Me.rbEQ_3266)
        Me.Panel20.Location = New System.Drawing.Point(342, 1332)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(310, 26)
        Me.Panel20.TabIndex = 150
        '
        'rbEQ_3266
        '
        Me.rbEQ_3266.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3266.Name = "rbEQ_3266"
        Me.rbEQ_3266.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3266.TabIndex = 0
        Me.rbEQ_3266.TabStop = True
        Me.rbEQ_3266.Tag = "3266"
        Me.rbEQ_3266.Text = "rbEQ_3266"
        Me.rbEQ_3266.UseVisualStyleBackColor = True
        '
        'rbEQ_3267
        '
        Me.rbEQ_3267.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3267.Name = "rbEQ_3267"
        Me.rbEQ_3267.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3267.TabIndex = 1
        Me.rbEQ_3267.TabStop = True
        Me.rbEQ_3267.Tag = "3267"
        Me.rbEQ_3267.Text = "rbEQ_3267"
        Me.rbEQ_3267.UseVisualStyleBackColor = True
        '
        'rbEQ_3268
        '
        Me.rbEQ_3268.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3268.Name = "rbEQ_3268"
        Me.rbEQ_3268.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3268.TabIndex = 2
        Me.rbEQ_3268.TabStop = True
        Me.rbEQ_3268.Tag = "3268"
        Me.rbEQ_3268.Text = "rbEQ_3268"
        Me.rbEQ_3268.UseVisualStyleBackColor = True
        '
        'rbEQ_3269
        '
        Me.rbEQ_3269.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3269.Name = "rbEQ_3269"
        Me.rbEQ_3269.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3269.TabIndex = 3
        Me.rbEQ_3269.TabStop = True
        Me.rbEQ_3269.Tag = "3269"
        Me.rbEQ_3269.Text = "rbEQ_3269"
        Me.rbEQ_3269.UseVisualStyleBackColor = True
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.rbEQ_3273)
        Me.Panel21.Controls.Add(Me.rbEQ_3272)
        Me.Panel21.Controls.Add(Me.rbEQ_3271)
        Me.Panel21.Controls.Add(Me.rbEQ_3270)
        Me.Panel21.Location = New System.Drawing.Point(672, 1332)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(310, 26)
        Me.Panel21.TabIndex = 151
        '
        'rbEQ_3270
        '
        Me.rbEQ_3270.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3270.Name = "rbEQ_3270"
        Me.rbEQ_3270.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3270.TabIndex = 0
        Me.rbEQ_3270.TabStop = True
        Me.rbEQ_3270.Tag = "3270"
        Me.rbEQ_3270.Text = "rbEQ_3270"
        Me.rbEQ_3270.UseVisualStyleBackColor = True
        '
        'rbEQ_3271
        '
        Me.rbEQ_3271.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3271.Name = "rbEQ_3271"
        Me.rbEQ_3271.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3271.TabIndex = 1
        Me.rbEQ_3271.TabStop = True
        Me.rbEQ_3271.Tag = "3271"
        Me.rbEQ_3271.Text = "rbEQ_3271"
        Me.rbEQ_3271.UseVisualStyleBackColor = True
        '
        'rbEQ_3272
        '
        Me.rbEQ_3272.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3272.Name = "rbEQ_3272"
        Me.rbEQ_3272.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3272.TabIndex = 2
        Me.rbEQ_3272.TabStop = True
        Me.rbEQ_3272.Tag = "3272"
        Me.rbEQ_3272.Text = "rbEQ_3272"
        Me.rbEQ_3272.UseVisualStyleBackColor = True
        '
        'rbEQ_3273
        '
        Me.rbEQ_3273.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3273.Name = "rbEQ_3273"
        Me.rbEQ_3273.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3273.TabIndex = 3
        Me.rbEQ_3273.TabStop = True
        Me.rbEQ_3273.Tag = "3273"
        Me.rbEQ_3273.Text = "rbEQ_3273"
        Me.rbEQ_3273.UseVisualStyleBackColor = True
        '
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.rbEQ_3277)
        Me.Panel22.Controls.Add(Me.rbEQ_3276)
        Me.Panel22.Controls.Add(Me.rbEQ_3275)
        Me.Panel22.Controls.Add(Me.rbEQ_3274)
        Me.Panel22.Location = New System.Drawing.Point(12, 1362)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(310, 26)
        Me.Panel22.TabIndex = 152
        '
        'rbEQ_3274
        '
        Me.rbEQ_3274.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3274.Name = "rbEQ_3274"
        Me.rbEQ_3274.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3274.TabIndex = 0
        Me.rbEQ_3274.TabStop = True
        Me.rbEQ_3274.Tag = "3274"
        Me.rbEQ_3274.Text = "rbEQ_3274"
        Me.rbEQ_3274.UseVisualStyleBackColor = True
        '
        'rbEQ_3275
        '
        Me.rbEQ_3275.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3275.Name = "rbEQ_3275"
        Me.rbEQ_3275.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3275.TabIndex = 1
        Me.rbEQ_3275.TabStop = True
        Me.rbEQ_3275.Tag = "3275"
        Me.rbEQ_3275.Text = "rbEQ_3275"
        Me.rbEQ_3275.UseVisualStyleBackColor = True
        '
        'rbEQ_3276
        '
        Me.rbEQ_3276.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3276.Name = "rbEQ_3276"
        Me.rbEQ_3276.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3276.TabIndex = 2
        Me.rbEQ_3276.TabStop = True
        Me.rbEQ_3276.Tag = "3276"
        Me.rbEQ_3276.Text = "rbEQ_3276"
        Me.rbEQ_3276.UseVisualStyleBackColor = True
        '
        'rbEQ_3277
        '
        Me.rbEQ_3277.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3277.Name = "rbEQ_3277"
        Me.rbEQ_3277.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3277.TabIndex = 3
        Me.rbEQ_3277.TabStop = True
        Me.rbEQ_3277.Tag = "3277"
        Me.rbEQ_3277.Text = "rbEQ_3277"
        Me.rbEQ_3277.UseVisualStyleBackColor = True
        '
        'Panel23
        '
        Me.Panel23.Controls.Add(Me.rbEQ_3281)
        Me.Panel23.Controls.Add(Me.rbEQ_3280)
        Me.Panel23.Controls.Add(Me.rbEQ_3279)
        Me.Panel23.Controls.Add(Me.rbEQ_3278)
        Me.Panel23.Location = New System.Drawing.Point(342, 1362)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(310, 26)
        Me.Panel23.TabIndex = 153
        '
        'rbEQ_3278
        '
        Me.rbEQ_3278.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3278.Name = "rbEQ_3278"
        Me.rbEQ_3278.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3278.TabIndex = 0
        Me.rbEQ_3278.TabStop = True
        Me.rbEQ_3278.Tag = "3278"
        Me.rbEQ_3278.Text = "rbEQ_3278"
        Me.rbEQ_3278.UseVisualStyleBackColor = True
        '
        'rbEQ_3279
        '
        Me.rbEQ_3279.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3279.Name = "rbEQ_3279"
        Me.rbEQ_3279.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3279.TabIndex = 1
        Me.rbEQ_3279.TabStop = True
        Me.rbEQ_3279.Tag = "3279"
        Me.rbEQ_3279.Text = "rbEQ_3279"
        Me.rbEQ_3279.UseVisualStyleBackColor = True
        '
        'rbEQ_3280
        '
        Me.rbEQ_3280.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3280.Name = "rbEQ_3280"
        Me.rbEQ_3280.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3280.TabIndex = 2
        Me.rbEQ_3280.TabStop = True
        Me.rbEQ_3280.Tag = "3280"
        Me.rbEQ_3280.Text = "rbEQ_3280"
        Me.rbEQ_3280.UseVisualStyleBackColor = True
        '
        'rbEQ_3281
        '
        Me.rbEQ_3281.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3281.Name = "rbEQ_3281"
        Me.rbEQ_3281.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3281.TabIndex = 3
        Me.rbEQ_3281.TabStop = True
        Me.rbEQ_3281.Tag = "3281"
        Me.rbEQ_3281.Text = "rbEQ_3281"
        Me.rbEQ_3281.UseVisualStyleBackColor = True
        '
        'Panel24
        '
        Me.Panel24.Controls.Add(Me.rbEQ_3285)
        Me.Panel24.Controls.Add(Me.rbEQ_3284)
        Me.Panel24.Controls.Add(Me.rbEQ_3283)
        Me.Panel24.Controls.Add(Me.rbEQ_3282)
        Me.Panel24.Location = New System.Drawing.Point(672, 1362)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(310, 26)
        Me.Panel24.TabIndex = 154
        '
        'rbEQ_3282
        '
        Me.rbEQ_3282.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3282.Name = "rbEQ_3282"
        Me.rbEQ_3282.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3282.TabIndex = 0
        Me.rbEQ_3282.TabStop = True
        Me.rbEQ_3282.Tag = "3282"
        Me.rbEQ_3282.Text = "rbEQ_3282"
        Me.rbEQ_3282.UseVisualStyleBackColor = True
        '
        'rbEQ_3283
        '
        Me.rbEQ_3283.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3283.Name = "rbEQ_3283"
        Me.rbEQ_3283.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3283.TabIndex = 1
        Me.rbEQ_3283.TabStop = True
        Me.rbEQ_3283.Tag = "3283"
        Me.rbEQ_3283.Text = "rbEQ_3283"
        Me.rbEQ_3283.UseVisualStyleBackColor = True
        '
        'rbEQ_3284
        '
        Me.rbEQ_3284.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3284.Name = "rbEQ_3284"
        Me.rbEQ_3284.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3284.TabIndex = 2
        Me.rbEQ_3284.TabStop = True
        Me.rbEQ_3284.Tag = "3284"
        Me.rbEQ_3284.Text = "rbEQ_3284"
        Me.rbEQ_3284.UseVisualStyleBackColor = True
        '
        'rbEQ_3285
        '
        Me.rbEQ_3285.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3285.Name = "rbEQ_3285"
        Me.rbEQ_3285.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3285.TabIndex = 3
        Me.rbEQ_3285.TabStop = True
        Me.rbEQ_3285.Tag = "3285"
        Me.rbEQ_3285.Text = "rbEQ_3285"
        Me.rbEQ_3285.UseVisualStyleBackColor = True
        '
        'Panel25
        '
        Me.Panel25.Controls.Add(Me.rbEQ_3289)
        Me.Panel25.Controls.Add(Me.rbEQ_3288)
        Me.Panel25.Controls.Add(Me.rbEQ_3287)
        Me.Panel25.Controls.Add(Me.rbEQ_3286)
        Me.Panel25.Location = New System.Drawing.Point(12, 1392)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(310, 26)
        Me.Panel25.TabIndex = 155
        '
        'rbEQ_3286
        '
        Me.rbEQ_3286.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3286.Name = "rbEQ_3286"
        Me.rbEQ_3286.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3286.TabIndex = 0
        Me.rbEQ_3286.TabStop = True
        Me.rbEQ_3286.Tag = "3286"
        Me.rbEQ_3286.Text = "rbEQ_3286"
        Me.rbEQ_3286.UseVisualStyleBackColor = True
        '
        'rbEQ_3287
        '
        Me.rbEQ_3287.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3287.Name = "rbEQ_3287"
        Me.rbEQ_3287.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3287.TabIndex = 1
        Me.rbEQ_3287.TabStop = True
        Me.rbEQ_3287.Tag = "3287"
        Me.rbEQ_3287.Text = "rbEQ_3287"
        Me.rbEQ_3287.UseVisualStyleBackColor = True
        '
        'rbEQ_3288
        '
        Me.rbEQ_3288.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3288.Name = "rbEQ_3288"
        Me.rbEQ_3288.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3288.TabIndex = 2
        Me.rbEQ_3288.TabStop = True
        Me.rbEQ_3288.Tag = "3288"
        Me.rbEQ_3288.Text = "rbEQ_3288"
        Me.rbEQ_3288.UseVisualStyleBackColor = True
        '
        'rbEQ_3289
        '
        Me.rbEQ_3289.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3289.Name = "rbEQ_3289"
        Me.rbEQ_3289.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3289.TabIndex = 3
        Me.rbEQ_3289.TabStop = True
        Me.rbEQ_3289.Tag = "3289"
        Me.rbEQ_3289.Text = "rbEQ_3289"
        Me.rbEQ_3289.UseVisualStyleBackColor = True
        '
        'Panel26
        '
        Me.Panel26.Controls.Add(Me.rbEQ_3293)
        Me.Panel26.Controls.Add(Me.rbEQ_3292)
        Me.Panel26.Controls.Add(Me.rbEQ_3291)
        Me.Panel26.Controls.Add(Me.rbEQ_3290)
        Me.Panel26.Location = New System.Drawing.Point(342, 1392)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(310, 26)
        Me.Panel26.TabIndex = 156
        '
        'rbEQ_3290
        '
        Me.rbEQ_3290.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3290.Name = "rbEQ_3290"
        Me.rbEQ_3290.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3290.TabIndex = 0
        Me.rbEQ_3290.TabStop = True
        Me.rbEQ_3290.Tag = "3290"
        Me.rbEQ_3290.Text = "rbEQ_3290"
        Me.rbEQ_3290.UseVisualStyleBackColor = True
        '
        'rbEQ_3291
        '
        Me.rbEQ_3291.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3291.Name = "rbEQ_3291"
        Me.rbEQ_3291.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3291.TabIndex = 1
        Me.rbEQ_3291.TabStop = True
        Me.rbEQ_3291.Tag = "3291"
        Me.rbEQ_3291.Text = "rbEQ_3291"
        Me.rbEQ_3291.UseVisualStyleBackColor = True
        '
        'rbEQ_3292
        '
        Me.rbEQ_3292.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3292.Name = "rbEQ_3292"
        Me.rbEQ_3292.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3292.TabIndex = 2
        Me.rbEQ_3292.TabStop = True
        Me.rbEQ_3292.Tag = "3292"
        Me.rbEQ_3292.Text = "rbEQ_3292"
        Me.rbEQ_3292.UseVisualStyleBackColor = True
        '
        'rbEQ_3293
        '
        Me.rbEQ_3293.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3293.Name = "rbEQ_3293"
        Me.rbEQ_3293.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3293.TabIndex = 3
        Me.rbEQ_3293.TabStop = True
        Me.rbEQ_3293.Tag = "3293"
        Me.rbEQ_3293.Text = "rbEQ_3293"
        Me.rbEQ_3293.UseVisualStyleBackColor = True
        '
        'Panel27
        '
        Me.Panel27.Controls.Add(Me.rbEQ_3297)
        Me.Panel27.Controls.Add(Me.rbEQ_3296)
        Me.Panel27.Controls.Add(Me.rbEQ_3295)
        Me.Panel27.Controls.Add(Me.rbEQ_3294)
        Me.Panel27.Location = New System.Drawing.Point(672, 1392)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(310, 26)
        Me.Panel27.TabIndex = 157
        '
        'rbEQ_3294
        '
        Me.rbEQ_3294.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3294.Name = "rbEQ_3294"
        Me.rbEQ_3294.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3294.TabIndex = 0
        Me.rbEQ_3294.TabStop = True
        Me.rbEQ_3294.Tag = "3294"
        Me.rbEQ_3294.Text = "rbEQ_3294"
        Me.rbEQ_3294.UseVisualStyleBackColor = True
        '
        'rbEQ_3295
        '
        Me.rbEQ_3295.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3295.Name = "rbEQ_3295"
        Me.rbEQ_3295.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3295.TabIndex = 1
        Me.rbEQ_3295.TabStop = True
        Me.rbEQ_3295.Tag = "3295"
        Me.rbEQ_3295.Text = "rbEQ_3295"
        Me.rbEQ_3295.UseVisualStyleBackColor = True
        '
        'rbEQ_3296
        '
        Me.rbEQ_3296.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3296.Name = "rbEQ_3296"
        Me.rbEQ_3296.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3296.TabIndex = 2
        Me.rbEQ_3296.TabStop = True
        Me.rbEQ_3296.Tag = "3296"
        Me.rbEQ_3296.Text = "rbEQ_3296"
        Me.rbEQ_3296.UseVisualStyleBackColor = True
        '
        'rbEQ_3297
        '
        Me.rbEQ_3297.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3297.Name = "rbEQ_3297"
        Me.rbEQ_3297.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3297.TabIndex = 3
        Me.rbEQ_3297.TabStop = True
        Me.rbEQ_3297.Tag = "3297"
        Me.rbEQ_3297.Text = "rbEQ_3297"
        Me.rbEQ_3297.UseVisualStyleBackColor = True
        '
        'Panel28
        '
        Me.Panel28.Controls.Add(Me.rbEQ_3301)
        Me.Panel28.Controls.Add(Me.rbEQ_3300)
        Me.Panel28.Controls.Add(Me.rbEQ_3299)
        Me.Panel28.Controls.Add(Me.rbEQ_3298)
        Me.Panel28.Location = New System.Drawing.Point(12, 1422)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(310, 26)
        Me.Panel28.TabIndex = 158
        '
        'rbEQ_3298
        '
        Me.rbEQ_3298.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3298.Name = "rbEQ_3298"
        Me.rbEQ_3298.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3298.TabIndex = 0
        Me.rbEQ_3298.TabStop = True
        Me.rbEQ_3298.Tag = "3298"
        Me.rbEQ_3298.Text = "rbEQ_3298"
        Me.rbEQ_3298.UseVisualStyleBackColor = True
        '
        'rbEQ_3299
        '
        Me.rbEQ_3299.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3299.Name = "rbEQ_3299"
        Me.rbEQ_3299.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3299.TabIndex = 1
        Me.rbEQ_3299.TabStop = True
        Me.rbEQ_3299.Tag = "3299"
        Me.rbEQ_3299.Text = "rbEQ_3299"
        Me.rbEQ_3299.UseVisualStyleBackColor = True
        '
        'rbEQ_3300
        '
        Me.rbEQ_3300.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3300.Name = "rbEQ_3300"
        Me.rbEQ_3300.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3300.TabIndex = 2
        Me.rbEQ_3300.TabStop = True
        Me.rbEQ_3300.Tag = "3300"
        Me.rbEQ_3300.Text = "rbEQ_3300"
        Me.rbEQ_3300.UseVisualStyleBackColor = True
        '
        'rbEQ_3301
        '
        Me.rbEQ_3301.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3301.Name = "rbEQ_3301"
        Me.rbEQ_3301.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3301.TabIndex = 3
        Me.rbEQ_3301.TabStop = True
        Me.rbEQ_3301.Tag = "3301"
        Me.rbEQ_3301.Text = "rbEQ_3301"
        Me.rbEQ_3301.UseVisualStyleBackColor = True
        '
        'Panel29
        '
        Me.Panel29.Controls.Add(Me.rbEQ_3305)
        Me.Panel29.Controls.Add(Me.rbEQ_3304)
        Me.Panel29.Controls.Add(Me.rbEQ_3303)
        Me.Panel29.Controls.Add(Me.rbEQ_3302)
        Me.Panel29.Location = New System.Drawing.Point(342, 1422)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(310, 26)
        Me.Panel29.TabIndex = 159
        '
        'rbEQ_3302
        '
        Me.rbEQ_3302.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3302.Name = "rbEQ_3302"
        Me.rbEQ_3302.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3302.TabIndex = 0
        Me.rbEQ_3302.TabStop = True
        Me.rbEQ_3302.Tag = "3302"
        Me.rbEQ_3302.Text = "rbEQ_3302"
        Me.rbEQ_3302.UseVisualStyleBackColor = True
        '
        'rbEQ_3303
        '
        Me.rbEQ_3303.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3303.Name = "rbEQ_3303"
        Me.rbEQ_3303.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3303.TabIndex = 1
        Me.rbEQ_3303.TabStop = True
        Me.rbEQ_3303.Tag = "3303"
        Me.rbEQ_3303.Text = "rbEQ_3303"
        Me.rbEQ_3303.UseVisualStyleBackColor = True
        '
        'rbEQ_3304
        '
        Me.rbEQ_3304.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3304.Name = "rbEQ_3304"
        Me.rbEQ_3304.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3304.TabIndex = 2
        Me.rbEQ_3304.TabStop = True
        Me.rbEQ_3304.Tag = "3304"
        Me.rbEQ_3304.Text = "rbEQ_3304"
        Me.rbEQ_3304.UseVisualStyleBackColor = True
        '
        'rbEQ_3305
        '
        Me.rbEQ_3305.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3305.Name = "rbEQ_3305"
        Me.rbEQ_3305.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3305.TabIndex = 3
        Me.rbEQ_3305.TabStop = True
        Me.rbEQ_3305.Tag = "3305"
        Me.rbEQ_3305.Text = "rbEQ_3305"
        Me.rbEQ_3305.UseVisualStyleBackColor = True
        '
        'Panel30
        '
        Me.Panel30.Controls.Add(Me.rbEQ_3309)
        Me.Panel30.Controls.Add(Me.rbEQ_3308)
        Me.Panel30.Controls.Add(Me.rbEQ_3307)
        Me.Panel30.Controls.Add(Me.rbEQ_3306)
        Me.Panel30.Location = New System.Drawing.Point(672, 1422)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(310, 26)
        Me.Panel30.TabIndex = 160
        '
        'rbEQ_3306
        '
        Me.rbEQ_3306.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3306.Name = "rbEQ_3306"
        Me.rbEQ_3306.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3306.TabIndex = 0
        Me.rbEQ_3306.TabStop = True
        Me.rbEQ_3306.Tag = "3306"
        Me.rbEQ_3306.Text = "rbEQ_3306"
        Me.rbEQ_3306.UseVisualStyleBackColor = True
        '
        'rbEQ_3307
        '
        Me.rbEQ_3307.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3307.Name = "rbEQ_3307"
        Me.rbEQ_3307.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3307.TabIndex = 1
        Me.rbEQ_3307.TabStop = True
        Me.rbEQ_3307.Tag = "3307"
        Me.rbEQ_3307.Text = "rbEQ_3307"
        Me.rbEQ_3307.UseVisualStyleBackColor = True
        '
        'rbEQ_3308
        '
        Me.rbEQ_3308.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3308.Name = "rbEQ_3308"
        Me.rbEQ_3308.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3308.TabIndex = 2
        Me.rbEQ_3308.TabStop = True
        Me.rbEQ_3308.Tag = "3308"
        Me.rbEQ_3308.Text = "rbEQ_3308"
        Me.rbEQ_3308.UseVisualStyleBackColor = True
        '
        'rbEQ_3309
        '
        Me.rbEQ_3309.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3309.Name = "rbEQ_3309"
        Me.rbEQ_3309.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3309.TabIndex = 3
        Me.rbEQ_3309.TabStop = True
        Me.rbEQ_3309.Tag = "3309"
        Me.rbEQ_3309.Text = "rbEQ_3309"
        Me.rbEQ_3309.UseVisualStyleBackColor = True
        '
        'Panel31
        '
        Me.Panel31.Controls.Add(Me.rbEQ_3313)
        Me.Panel31.Controls.Add(Me.rbEQ_3312)
        Me.Panel31.Controls.Add(Me.rbEQ_3311)
        Me.Panel31.Controls.Add(Me.rbEQ_3310)
        Me.Panel31.Location = New System.Drawing.Point(12, 1452)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(310, 26)
        Me.Panel31.TabIndex = 161
        '
        'rbEQ_3310
        '
        Me.rbEQ_3310.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3310.Name = "rbEQ_3310"
        Me.rbEQ_3310.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3310.TabIndex = 0
        Me.rbEQ_3310.TabStop = True
        Me.rbEQ_3310.Tag = "3310"
        Me.rbEQ_3310.Text = "rbEQ_3310"
        Me.rbEQ_3310.UseVisualStyleBackColor = True
        '
        'rbEQ_3311
        '
        Me.rbEQ_3311.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3311.Name = "rbEQ_3311"
        Me.rbEQ_3311.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3311.TabIndex = 1
        Me.rbEQ_3311.TabStop = True
        Me.rbEQ_3311.Tag = "3311"
        Me.rbEQ_3311.Text = "rbEQ_3311"
        Me.rbEQ_3311.UseVisualStyleBackColor = True
        '
        'rbEQ_3312
        '
        Me.rbEQ_3312.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3312.Name = "rbEQ_3312"
        Me.rbEQ_3312.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3312.TabIndex = 2
        Me.rbEQ_3312.TabStop = True
        Me.rbEQ_3312.Tag = "3312"
        Me.rbEQ_3312.Text = "rbEQ_3312"
        Me.rbEQ_3312.UseVisualStyleBackColor = True
        '
        'rbEQ_3313
        '
        Me.rbEQ_3313.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3313.Name = "rbEQ_3313"
        Me.rbEQ_3313.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3313.TabIndex = 3
        Me.rbEQ_3313.TabStop = True
        Me.rbEQ_3313.Tag = "3313"
        Me.rbEQ_3313.Text = "rbEQ_3313"
        Me.rbEQ_3313.UseVisualStyleBackColor = True
        '
        'Panel32
        '
        Me.Panel32.Controls.Add(Me.rbEQ_3317)
        Me.Panel32.Controls.Add(Me.rbEQ_3316)
        Me.Panel32.Controls.Add(Me.rbEQ_3315)
        Me.Panel32.Controls.Add(Me.rbEQ_3314)
        Me.Panel32.Location = New System.Drawing.Point(342, 1452)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(310, 26)
        Me.Panel32.TabIndex = 162
        '
        'rbEQ_3314
        '
        Me.rbEQ_3314.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3314.Name = "rbEQ_3314"
        Me.rbEQ_3314.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3314.TabIndex = 0
        Me.rbEQ_3314.TabStop = True
        Me.rbEQ_3314.Tag = "3314"
        Me.rbEQ_3314.Text = "rbEQ_3314"
        Me.rbEQ_3314.UseVisualStyleBackColor = True
        '
        'rbEQ_3315
        '
        Me.rbEQ_3315.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3315.Name = "rbEQ_3315"
        Me.rbEQ_3315.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3315.TabIndex = 1
        Me.rbEQ_3315.TabStop = True
        Me.rbEQ_3315.Tag = "3315"
        Me.rbEQ_3315.Text = "rbEQ_3315"
        Me.rbEQ_3315.UseVisualStyleBackColor = True
        '
        'rbEQ_3316
        '
        Me.rbEQ_3316.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3316.Name = "rbEQ_3316"
        Me.rbEQ_3316.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3316.TabIndex = 2
        Me.rbEQ_3316.TabStop = True
        Me.rbEQ_3316.Tag = "3316"
        Me.rbEQ_3316.Text = "rbEQ_3316"
        Me.rbEQ_3316.UseVisualStyleBackColor = True
        '
        'rbEQ_3317
        '
        Me.rbEQ_3317.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3317.Name = "rbEQ_3317"
        Me.rbEQ_3317.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3317.TabIndex = 3
        Me.rbEQ_3317.TabStop = True
        Me.rbEQ_3317.Tag = "3317"
        Me.rbEQ_3317.Text = "rbEQ_3317"
        Me.rbEQ_3317.UseVisualStyleBackColor = True
        '
        'Panel33
        '
        Me.Panel33.Controls.Add(Me.rbEQ_3321)
        Me.Panel33.Controls.Add(Me.rbEQ_3320)
        Me.Panel33.Controls.Add(Me.rbEQ_3319)
        Me.Panel33.Controls.Add(Me.rbEQ_3318)
        Me.Panel33.Location = New System.Drawing.Point(672, 1452)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(310, 26)
        Me.Panel33.TabIndex = 163
        '
        'rbEQ_3318
        '
        Me.rbEQ_3318.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3318.Name = "rbEQ_3318"
        Me.rbEQ_3318.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3318.TabIndex = 0
        Me.rbEQ_3318.TabStop = True
        Me.rbEQ_3318.Tag = "3318"
        Me.rbEQ_3318.Text = "rbEQ_3318"
        Me.rbEQ_3318.UseVisualStyleBackColor = True
        '
        'rbEQ_3319
        '
        Me.rbEQ_3319.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3319.Name = "rbEQ_3319"
        Me.rbEQ_3319.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3319.TabIndex = 1
        Me.rbEQ_3319.TabStop = True
        Me.rbEQ_3319.Tag = "3319"
        Me.rbEQ_3319.Text = "rbEQ_3319"
        Me.rbEQ_3319.UseVisualStyleBackColor = True
        '
        'rbEQ_3320
        '
        Me.rbEQ_3320.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3320.Name = "rbEQ_3320"
        Me.rbEQ_3320.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3320.TabIndex = 2
        Me.rbEQ_3320.TabStop = True
        Me.rbEQ_3320.Tag = "3320"
        Me.rbEQ_3320.Text = "rbEQ_3320"
        Me.rbEQ_3320.UseVisualStyleBackColor = True
        '
        'rbEQ_3321
        '
        Me.rbEQ_3321.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3321.Name = "rbEQ_3321"
        Me.rbEQ_3321.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3321.TabIndex = 3
        Me.rbEQ_3321.TabStop = True
        Me.rbEQ_3321.Tag = "3321"
        Me.rbEQ_3321.Text = "rbEQ_3321"
        Me.rbEQ_3321.UseVisualStyleBackColor = True
        '
        'Panel34
        '
        Me.Panel34.Controls.Add(Me.rbEQ_3325)
        Me.Panel34.Controls.Add(Me.rbEQ_3324)
        Me.Panel34.Controls.Add(Me.rbEQ_3323)
        Me.Panel34.Controls.Add(Me.rbEQ_3322)
        Me.Panel34.Location = New System.Drawing.Point(12, 1482)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(310, 26)
        Me.Panel34.TabIndex = 164
        '
        'rbEQ_3322
        '
        Me.rbEQ_3322.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3322.Name = "rbEQ_3322"
        Me.rbEQ_3322.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3322.TabIndex = 0
        Me.rbEQ_3322.TabStop = True
        Me.rbEQ_3322.Tag = "3322"
        Me.rbEQ_3322.Text = "rbEQ_3322"
        Me.rbEQ_3322.UseVisualStyleBackColor = True
        '
        'rbEQ_3323
        '
        Me.rbEQ_3323.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3323.Name = "rbEQ_3323"
        Me.rbEQ_3323.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3323.TabIndex = 1
        Me.rbEQ_3323.TabStop = True
        Me.rbEQ_3323.Tag = "3323"
        Me.rbEQ_3323.Text = "rbEQ_3323"
        Me.rbEQ_3323.UseVisualStyleBackColor = True
        '
        'rbEQ_3324
        '
        Me.rbEQ_3324.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3324.Name = "rbEQ_3324"
        Me.rbEQ_3324.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3324.TabIndex = 2
        Me.rbEQ_3324.TabStop = True
        Me.rbEQ_3324.Tag = "3324"
        Me.rbEQ_3324.Text = "rbEQ_3324"
        Me.rbEQ_3324.UseVisualStyleBackColor = True
        '
        'rbEQ_3325
        '
        Me.rbEQ_3325.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3325.Name = "rbEQ_3325"
        Me.rbEQ_3325.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3325.TabIndex = 3
        Me.rbEQ_3325.TabStop = True
        Me.rbEQ_3325.Tag = "3325"
        Me.rbEQ_3325.Text = "rbEQ_3325"
        Me.rbEQ_3325.UseVisualStyleBackColor = True
        '
        'Panel35
        '
        Me.Panel35.Controls.Add(Me.rbEQ_3329)
        Me.Panel35.Controls.Add(Me.rbEQ_3328)
        Me.Panel35.Controls.Add(Me.rbEQ_3327)
        Me.Panel35.Controls.Add(Me.rbEQ_3326)
        Me.Panel35.Location = New System.Drawing.Point(342, 1482)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(310, 26)
        Me.Panel35.TabIndex = 165
        '
        'rbEQ_3326
        '
        Me.rbEQ_3326.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3326.Name = "rbEQ_3326"
        Me.rbEQ_3326.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3326.TabIndex = 0
        Me.rbEQ_3326.TabStop = True
        Me.rbEQ_3326.Tag = "3326"
        Me.rbEQ_3326.Text = "rbEQ_3326"
        Me.rbEQ_3326.UseVisualStyleBackColor = True
        '
        'rbEQ_3327
        '
        Me.rbEQ_3327.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3327.Name = "rbEQ_3327"
        Me.rbEQ_3327.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3327.TabIndex = 1
        Me.rbEQ_3327.TabStop = True
        Me.rbEQ_3327.Tag = "3327"
        Me.rbEQ_3327.Text = "rbEQ_3327"
        Me.rbEQ_3327.UseVisualStyleBackColor = True
        '
        'rbEQ_3328
        '
        Me.rbEQ_3328.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3328.Name = "rbEQ_3328"
        Me.rbEQ_3328.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3328.TabIndex = 2
        Me.rbEQ_3328.TabStop = True
        Me.rbEQ_3328.Tag = "3328"
        Me.rbEQ_3328.Text = "rbEQ_3328"
        Me.rbEQ_3328.UseVisualStyleBackColor = True
        '
        'rbEQ_3329
        '
        Me.rbEQ_3329.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3329.Name = "rbEQ_3329"
        Me.rbEQ_3329.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3329.TabIndex = 3
        Me.rbEQ_3329.TabStop = True
        Me.rbEQ_3329.Tag = "3329"
        Me.rbEQ_3329.Text = "rbEQ_3329"
        Me.rbEQ_3329.UseVisualStyleBackColor = True
        '
        'Panel36
        '
        Me.Panel36.Controls.Add(Me.rbEQ_3333)
        Me.Panel36.Controls.Add(Me.rbEQ_3332)
        Me.Panel36.Controls.Add(Me.rbEQ_3331)
        Me.Panel36.Controls.Add(Me.rbEQ_3330)
        Me.Panel36.Location = New System.Drawing.Point(672, 1482)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(310, 26)
        Me.Panel36.TabIndex = 166
        '
        'rbEQ_3330
        '
        Me.rbEQ_3330.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3330.Name = "rbEQ_3330"
        Me.rbEQ_3330.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3330.TabIndex = 0
        Me.rbEQ_3330.TabStop = True
        Me.rbEQ_3330.Tag = "3330"
        Me.rbEQ_3330.Text = "rbEQ_3330"
        Me.rbEQ_3330.UseVisualStyleBackColor = True
        '
        'rbEQ_3331
        '
        Me.rbEQ_3331.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3331.Name = "rbEQ_3331"
        Me.rbEQ_3331.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3331.TabIndex = 1
        Me.rbEQ_3331.TabStop = True
        Me.rbEQ_3331.Tag = "3331"
        Me.rbEQ_3331.Text = "rbEQ_3331"
        Me.rbEQ_3331.UseVisualStyleBackColor = True
        '
        'rbEQ_3332
        '
        Me.rbEQ_3332.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3332.Name = "rbEQ_3332"
        Me.rbEQ_3332.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3332.TabIndex = 2
        Me.rbEQ_3332.TabStop = True
        Me.rbEQ_3332.Tag = "3332"
        Me.rbEQ_3332.Text = "rbEQ_3332"
        Me.rbEQ_3332.UseVisualStyleBackColor = True
        '
        'rbEQ_3333
        '
        Me.rbEQ_3333.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3333.Name = "rbEQ_3333"
        Me.rbEQ_3333.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3333.TabIndex = 3
        Me.rbEQ_3333.TabStop = True
        Me.rbEQ_3333.Tag = "3333"
        Me.rbEQ_3333.Text = "rbEQ_3333"
        Me.rbEQ_3333.UseVisualStyleBackColor = True
        '
        'Panel37
        '
        Me.Panel37.Controls.Add(Me.rbEQ_3337)
        Me.Panel37.Controls.Add(Me.rbEQ_3336)
        Me.Panel37.Controls.Add(Me.rbEQ_3335)
        Me.Panel37.Controls.Add(Me.rbEQ_3334)
        Me.Panel37.Location = New System.Drawing.Point(12, 1512)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(310, 26)
        Me.Panel37.TabIndex = 167
        '
        'rbEQ_3334
        '
        Me.rbEQ_3334.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3334.Name = "rbEQ_3334"
        Me.rbEQ_3334.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3334.TabIndex = 0
        Me.rbEQ_3334.TabStop = True
        Me.rbEQ_3334.Tag = "3334"
        Me.rbEQ_3334.Text = "rbEQ_3334"
        Me.rbEQ_3334.UseVisualStyleBackColor = True
        '
        'rbEQ_3335
        '
        Me.rbEQ_3335.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3335.Name = "rbEQ_3335"
        Me.rbEQ_3335.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3335.TabIndex = 1
        Me.rbEQ_3335.TabStop = True
        Me.rbEQ_3335.Tag = "3335"
        Me.rbEQ_3335.Text = "rbEQ_3335"
        Me.rbEQ_3335.UseVisualStyleBackColor = True
        '
        'rbEQ_3336
        '
        Me.rbEQ_3336.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3336.Name = "rbEQ_3336"
        Me.rbEQ_3336.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3336.TabIndex = 2
        Me.rbEQ_3336.TabStop = True
        Me.rbEQ_3336.Tag = "3336"
        Me.rbEQ_3336.Text = "rbEQ_3336"
        Me.rbEQ_3336.UseVisualStyleBackColor = True
        '
        'rbEQ_3337
        '
        Me.rbEQ_3337.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3337.Name = "rbEQ_3337"
        Me.rbEQ_3337.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3337.TabIndex = 3
        Me.rbEQ_3337.TabStop = True
        Me.rbEQ_3337.Tag = "3337"
        Me.rbEQ_3337.Text = "rbEQ_3337"
        Me.rbEQ_3337.UseVisualStyleBackColor = True
        '
        'Panel38
        '
        Me.Panel38.Controls.Add(Me.rbEQ_3341)
        Me.Panel38.Controls.Add(Me.rbEQ_3340)
        Me.Panel38.Controls.Add(Me.rbEQ_3339)
        Me.Panel38.Controls.Add(Me.rbEQ_3338)
        Me.Panel38.Location = New System.Drawing.Point(342, 1512)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(310, 26)
        Me.Panel38.TabIndex = 168
        '
        'rbEQ_3338
        '
        Me.rbEQ_3338.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3338.Name = "rbEQ_3338"
        Me.rbEQ_3338.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3338.TabIndex = 0
        Me.rbEQ_3338.TabStop = True
        Me.rbEQ_3338.Tag = "3338"
        Me.rbEQ_3338.Text = "rbEQ_3338"
        Me.rbEQ_3338.UseVisualStyleBackColor = True
        '
        'rbEQ_3339
        '
        Me.rbEQ_3339.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3339.Name = "rbEQ_3339"
        Me.rbEQ_3339.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3339.TabIndex = 1
        Me.rbEQ_3339.TabStop = True
        Me.rbEQ_3339.Tag = "3339"
        Me.rbEQ_3339.Text = "rbEQ_3339"
        Me.rbEQ_3339.UseVisualStyleBackColor = True
        '
        'rbEQ_3340
        '
        Me.rbEQ_3340.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3340.Name = "rbEQ_3340"
        Me.rbEQ_3340.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3340.TabIndex = 2
        Me.rbEQ_3340.TabStop = True
        Me.rbEQ_3340.Tag = "3340"
        Me.rbEQ_3340.Text = "rbEQ_3340"
        Me.rbEQ_3340.UseVisualStyleBackColor = True
        '
        'rbEQ_3341
        '
        Me.rbEQ_3341.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3341.Name = "rbEQ_3341"
        Me.rbEQ_3341.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3341.TabIndex = 3
        Me.rbEQ_3341.TabStop = True
        Me.rbEQ_3341.Tag = "3341"
        Me.rbEQ_3341.Text = "rbEQ_3341"
        Me.rbEQ_3341.UseVisualStyleBackColor = True
        '
        'Panel39
        '
        Me.Panel39.Controls.Add(Me.rbEQ_3345)
        Me.Panel39.Controls.Add(Me.rbEQ_3344)
        Me.Panel39.Controls.Add(Me.rbEQ_3343)
        Me.Panel39.Controls.Add(Me.rbEQ_3342)
        Me.Panel39.Location = New System.Drawing.Point(672, 1512)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(310, 26)
        Me.Panel39.TabIndex = 169
        '
        'rbEQ_3342
        '
        Me.rbEQ_3342.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3342.Name = "rbEQ_3342"
        Me.rbEQ_3342.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3342.TabIndex = 0
        Me.rbEQ_3342.TabStop = True
        Me.rbEQ_3342.Tag = "3342"
        Me.rbEQ_3342.Text = "rbEQ_3342"
        Me.rbEQ_3342.UseVisualStyleBackColor = True
        '
        'rbEQ_3343
        '
        Me.rbEQ_3343.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3343.Name = "rbEQ_3343"
        Me.rbEQ_3343.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3343.TabIndex = 1
        Me.rbEQ_3343.TabStop = True
        Me.rbEQ_3343.Tag = "3343"
        Me.rbEQ_3343.Text = "rbEQ_3343"
        Me.rbEQ_3343.UseVisualStyleBackColor = True
        '
        'rbEQ_3344
        '
        Me.rbEQ_3344.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3344.Name = "rbEQ_3344"
        Me.rbEQ_3344.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3344.TabIndex = 2
        Me.rbEQ_3344.TabStop = True
        Me.rbEQ_3344.Tag = "3344"
        Me.rbEQ_3344.Text = "rbEQ_3344"
        Me.rbEQ_3344.UseVisualStyleBackColor = True
        '
        'rbEQ_3345
        '
        Me.rbEQ_3345.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3345.Name = "rbEQ_3345"
        Me.rbEQ_3345.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3345.TabIndex = 3
        Me.rbEQ_3345.TabStop = True
        Me.rbEQ_3345.Tag = "3345"
        Me.rbEQ_3345.Text = "rbEQ_3345"
        Me.rbEQ_3345.UseVisualStyleBackColor = True
        '
        'Panel40
        '
        Me.Panel40.Controls.Add(Me.rbEQ_3349)
        Me.Panel40.Controls.Add(Me.rbEQ_3348)
        Me.Panel40.Controls.Add(Me.rbEQ_3347)
        Me.Panel40.Controls.Add(Me.rbEQ_3346)
        Me.Panel40.Location = New System.Drawing.Point(12, 1542)
        Me.Panel40.Name = "Panel40"
        Me.Panel40.Size = New System.Drawing.Size(310, 26)
        Me.Panel40.TabIndex = 170
        '
        'rbEQ_3346
        '
        Me.rbEQ_3346.Location = New System.Drawing.Point(0, 3)
        Me.rbEQ_3346.Name = "rbEQ_3346"
        Me.rbEQ_3346.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3346.TabIndex = 0
        Me.rbEQ_3346.TabStop = True
        Me.rbEQ_3346.Tag = "3346"
        Me.rbEQ_3346.Text = "rbEQ_3346"
        Me.rbEQ_3346.UseVisualStyleBackColor = True
        '
        'rbEQ_3347
        '
        Me.rbEQ_3347.Location = New System.Drawing.Point(76, 3)
        Me.rbEQ_3347.Name = "rbEQ_3347"
        Me.rbEQ_3347.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3347.TabIndex = 1
        Me.rbEQ_3347.TabStop = True
        Me.rbEQ_3347.Tag = "3347"
        Me.rbEQ_3347.Text = "rbEQ_3347"
        Me.rbEQ_3347.UseVisualStyleBackColor = True
        '
        'rbEQ_3348
        '
        Me.rbEQ_3348.Location = New System.Drawing.Point(152, 3)
        Me.rbEQ_3348.Name = "rbEQ_3348"
        Me.rbEQ_3348.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3348.TabIndex = 2
        Me.rbEQ_3348.TabStop = True
        Me.rbEQ_3348.Tag = "3348"
        Me.rbEQ_3348.Text = "rbEQ_3348"
        Me.rbEQ_3348.UseVisualStyleBackColor = True
        '
        'rbEQ_3349
        '
        Me.rbEQ_3349.Location = New System.Drawing.Point(228, 3)
        Me.rbEQ_3349.Name = "rbEQ_3349"
        Me.rbEQ_3349.Size = New System.Drawing.Size(74, 20)
        Me.rbEQ_3349.TabIndex = 3
        Me.rbEQ_3349.TabStop = True
        Me.rbEQ_3349.Tag = "3349"
        Me.rbEQ_3349.Text = "rbEQ_3349"
        Me.rbEQ_3349.UseVisualStyleBackColor = True
        '
        'btnGw3650_0
        '
        Me.btnGw3650_0.Location = New System.Drawing.Point(12, 1572)
        Me.btnGw3650_0.Name = "btnGw3650_0"
        Me.btnGw3650_0.Size = New System.Drawing.Size(150, 28)
        Me.btnGw3650_0.TabIndex = 171
        Me.btnGw3650_0.Tag = "0"
        Me.btnGw3650_0.Text = "btnGw3650_0"
        Me.btnGw3650_0.UseVisualStyleBackColor = True
        '
        'btnGw3650_1
        '
        Me.btnGw3650_1.Location = New System.Drawing.Point(342, 1572)
        Me.btnGw3650_1.Name = "btnGw3650_1"
        Me.btnGw3650_1.Size = New System.Drawing.Size(150, 28)
        Me.btnGw3650_1.TabIndex = 172
        Me.btnGw3650_1.Tag = "1"
        Me.btnGw3650_1.Text = "btnGw3650_1"
        Me.btnGw3650_1.UseVisualStyleBackColor = True
        '
        'btnGw3650_3
        '
        Me.btnGw3650_3.Location = New System.Drawing.Point(672, 1572)
        Me.btnGw3650_3.Name = "btnGw3650_3"
        Me.btnGw3650_3.Size = New System.Drawing.Size(150, 28)
        Me.btnGw3650_3.TabIndex = 173
        Me.btnGw3650_3.Tag = "3"
        Me.btnGw3650_3.Text = "btnGw3650_3"
        Me.btnGw3650_3.UseVisualStyleBackColor = True
        '
        'grbGw3650_1
        '
        Me.grbGw3650_1.Location = New System.Drawing.Point(12, 1608)
        Me.grbGw3650_1.Name = "grbGw3650_1"
        Me.grbGw3650_1.Size = New System.Drawing.Size(320, 50)
        Me.grbGw3650_1.TabIndex = 174
        Me.grbGw3650_1.TabStop = False
        Me.grbGw3650_1.Tag = "1"
        Me.grbGw3650_1.Text = "grbGw3650_1"
        '
        'grbGw3650_2
        '
        Me.grbGw3650_2.Location = New System.Drawing.Point(344, 1608)
        Me.grbGw3650_2.Name = "grbGw3650_2"
        Me.grbGw3650_2.Size = New System.Drawing.Size(320, 50)
        Me.grbGw3650_2.TabIndex = 175
        Me.grbGw3650_2.TabStop = False
        Me.grbGw3650_2.Tag = "2"
        Me.grbGw3650_2.Text = "grbGw3650_2"
        '
        'grbGw3650_4
        '
        Me.grbGw3650_4.Location = New System.Drawing.Point(12, 1666)
        Me.grbGw3650_4.Name = "grbGw3650_4"
        Me.grbGw3650_4.Size = New System.Drawing.Size(320, 50)
        Me.grbGw3650_4.TabIndex = 176
        Me.grbGw3650_4.TabStop = False
        Me.grbGw3650_4.Tag = "4"
        Me.grbGw3650_4.Text = "grbGw3650_4"
        '
        'grbGw3650_6
        '
        Me.grbGw3650_6.Location = New System.Drawing.Point(344, 1666)
        Me.grbGw3650_6.Name = "grbGw3650_6"
        Me.grbGw3650_6.Size = New System.Drawing.Size(320, 50)
        Me.grbGw3650_6.TabIndex = 177
        Me.grbGw3650_6.TabStop = False
        Me.grbGw3650_6.Tag = "6"
        Me.grbGw3650_6.Text = "grbGw3650_6"
        '
        'grbGw3650_7
        '
        Me.grbGw3650_7.Location = New System.Drawing.Point(12, 1724)
        Me.grbGw3650_7.Name = "grbGw3650_7"
        Me.grbGw3650_7.Size = New System.Drawing.Size(320, 50)
        Me.grbGw3650_7.TabIndex = 178
        Me.grbGw3650_7.TabStop = False
        Me.grbGw3650_7.Tag = "7"
        Me.grbGw3650_7.Text = "grbGw3650_7"
        '
        'grbGw3650_8
        '
        Me.grbGw3650_8.Location = New System.Drawing.Point(344, 1724)
        Me.grbGw3650_8.Name = "grbGw3650_8"
        Me.grbGw3650_8.Size = New System.Drawing.Size(320, 50)
        Me.grbGw3650_8.TabIndex = 179
        Me.grbGw3650_8.TabStop = False
        Me.grbGw3650_8.Tag = "8"
        Me.grbGw3650_8.Text = "grbGw3650_8"
        '
        'tabctl_0
        '
        Me.tabctl_0.Controls.Add(Me.TabPage1)
        Me.tabctl_0.Controls.Add(Me.TabPage2)
        Me.tabctl_0.Location = New System.Drawing.Point(12, 1782)
        Me.tabctl_0.Name = "tabctl_0"
        Me.tabctl_0.SelectedIndex = 0
        Me.tabctl_0.Size = New System.Drawing.Size(480, 200)
        Me.tabctl_0.TabIndex = 180
        Me.tabctl_0.Tag = "0"
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(472, 174)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(472, 174)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'frmGw3650
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1004, 720)
        Me.Controls.Add(Me.tabctl_0)
        Me.Controls.Add(Me.grbGw3650_8)
        Me.Controls.Add(Me.grbGw3650_7)
        Me.Controls.Add(Me.grbGw3650_6)
        Me.Controls.Add(Me.grbGw3650_4)
        Me.Controls.Add(Me.grbGw3650_2)
        Me.Controls.Add(Me.grbGw3650_1)
        Me.Controls.Add(Me.btnGw3650_3)
        Me.Controls.Add(Me.btnGw3650_1)
        Me.Controls.Add(Me.btnGw3650_0)
        Me.Controls.Add(Me.Panel40)
        Me.Controls.Add(Me.Panel39)
        Me.Controls.Add(Me.Panel38)
        Me.Controls.Add(Me.Panel37)
        Me.Controls.Add(Me.Panel36)
        Me.Controls.Add(Me.Panel35)
        Me.Controls.Add(Me.Panel34)
        Me.Controls.Add(Me.Panel33)
        Me.Controls.Add(Me.Panel32)
        Me.Controls.Add(Me.Panel31)
        Me.Controls.Add(Me.Panel30)
        Me.Controls.Add(Me.Panel29)
        Me.Controls.Add(Me.Panel28)
        Me.Controls.Add(Me.Panel27)
        Me.Controls.Add(Me.Panel26)
        Me.Controls.Add(Me.Panel25)
        Me.Controls.Add(Me.Panel24)
        Me.Controls.Add(Me.Panel23)
        Me.Controls.Add(Me.Panel22)
        Me.Controls.Add(Me.Panel21)
        Me.Controls.Add(Me.Panel20)
        Me.Controls.Add(Me.Panel19)
        Me.Controls.Add(Me.Panel18)
        Me.Controls.Add(Me.Panel17)
        Me.Controls.Add(Me.Panel16)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.chkGw3650_Para_3)
        Me.Controls.Add(Me.chkGw3650_Para_2)
        Me.Controls.Add(Me.chkGw3650_Para_1)
        Me.Controls.Add(Me.chkGw3650_Para_0)
        Me.Controls.Add(Me.chkGw3650_2006)
        Me.Controls.Add(Me.chkGw3650_6)
        Me.Controls.Add(Me.chkGw3650_5)
        Me.Controls.Add(Me.chkGw3650_4)
        Me.Controls.Add(Me.chkGw3650_1)
        Me.Controls.Add(Me.chkGw3650_0)
        Me.Controls.Add(Me.chkEQ_3205)
        Me.Controls.Add(Me.chkEQ_3204)
        Me.Controls.Add(Me.chkEQ_3203)
        Me.Controls.Add(Me.chkEQ_3202)
        Me.Controls.Add(Me.chkEQ_3201)
        Me.Controls.Add(Me.chkEQ_3200)
        Me.Controls.Add(Me.chkEQ_3199)
        Me.Controls.Add(Me.chkEQ_3198)
        Me.Controls.Add(Me.chkEQ_3197)
        Me.Controls.Add(Me.chkEQ_3196)
        Me.Controls.Add(Me.chkEQ_3195)
        Me.Controls.Add(Me.chkEQ_3194)
        Me.Controls.Add(Me.chkEQ_3193)
        Me.Controls.Add(Me.chkEQ_3192)
        Me.Controls.Add(Me.chkEQ_3191)
        Me.Controls.Add(Me.chkEQ_3190)
        Me.Controls.Add(Me.lblGw3650_10)
        Me.Controls.Add(Me.lblGw3650_9)
        Me.Controls.Add(Me.lblGw3650_6)
        Me.Controls.Add(Me.txtGw3650_2013)
        Me.Controls.Add(Me.cboGw3650_2001)
        Me.Controls.Add(Me.txtGw3650_13)
        Me.Controls.Add(Me.txtGw3650_1)
        Me.Controls.Add(Me.cboEQ_9801)
        Me.Controls.Add(Me.cboEQ_9800)
        Me.Controls.Add(Me.cboEQ_3245)
        Me.Controls.Add(Me.cboEQ_3244)
        Me.Controls.Add(Me.cboEQ_3243)
        Me.Controls.Add(Me.cboEQ_3242)
        Me.Controls.Add(Me.cboEQ_3241)
        Me.Controls.Add(Me.cboEQ_3240)
        Me.Controls.Add(Me.cboEQ_3239)
        Me.Controls.Add(Me.cboEQ_3238)
        Me.Controls.Add(Me.cboEQ_3237)
        Me.Controls.Add(Me.cboEQ_3236)
        Me.Controls.Add(Me.cboEQ_3235)
        Me.Controls.Add(Me.cboEQ_3234)
        Me.Controls.Add(Me.cboEQ_3233)
        Me.Controls.Add(Me.cboEQ_3232)
        Me.Controls.Add(Me.cboEQ_3231)
        Me.Controls.Add(Me.cboEQ_3230)
        Me.Controls.Add(Me.cboEQ_3229)
        Me.Controls.Add(Me.cboEQ_3228)
        Me.Controls.Add(Me.cboEQ_3227)
        Me.Controls.Add(Me.cboEQ_3226)
        Me.Controls.Add(Me.cboEQ_3225)
        Me.Controls.Add(Me.cboEQ_3224)
        Me.Controls.Add(Me.cboEQ_3223)
        Me.Controls.Add(Me.cboEQ_3222)
        Me.Controls.Add(Me.cboEQ_3221)
        Me.Controls.Add(Me.cboEQ_3220)
        Me.Controls.Add(Me.cboEQ_3219)
        Me.Controls.Add(Me.cboEQ_3218)
        Me.Controls.Add(Me.cboEQ_3217)
        Me.Controls.Add(Me.cboEQ_3216)
        Me.Controls.Add(Me.cboEQ_3215)
        Me.Controls.Add(Me.cboEQ_3214)
        Me.Controls.Add(Me.cboEQ_3213)
        Me.Controls.Add(Me.cboEQ_3212)
        Me.Controls.Add(Me.cboEQ_3211)
        Me.Controls.Add(Me.cboEQ_3210)
        Me.Controls.Add(Me.cboEQ_3209)
        Me.Controls.Add(Me.cboEQ_3208)
        Me.Controls.Add(Me.cboEQ_3207)
        Me.Controls.Add(Me.cboEQ_3206)
        Me.Controls.Add(Me.cboEQ_3205)
        Me.Controls.Add(Me.cboEQ_3204)
        Me.Controls.Add(Me.cboEQ_3203)
        Me.Controls.Add(Me.cboEQ_3202)
        Me.Controls.Add(Me.cboEQ_3201)
        Me.Controls.Add(Me.cboEQ_3200)
        Me.Controls.Add(Me.cboEQ_3199)
        Me.Controls.Add(Me.cboEQ_3198)
        Me.Controls.Add(Me.cboEQ_3197)
        Me.Controls.Add(Me.cboEQ_3196)
        Me.Controls.Add(Me.cboEQ_3195)
        Me.Controls.Add(Me.cboEQ_3194)
        Me.Controls.Add(Me.cboEQ_3193)
        Me.Controls.Add(Me.cboEQ_3192)
        Me.Controls.Add(Me.cboEQ_3191)
        Me.Controls.Add(Me.cboEQ_3190)
        Me.Controls.Add(Me.txtGw3650_Para_101)
        Me.Controls.Add(Me.lblGw3650_Para_101)
        Me.Controls.Add(Me.txtGw3650_Para_100)
        Me.Controls.Add(Me.lblGw3650_Para_100)
        Me.Controls.Add(Me.cboGw3650_Para_7)
        Me.Controls.Add(Me.lblGw3650_Para_7)
        Me.Controls.Add(Me.cboGw3650_Para_6)
        Me.Controls.Add(Me.lblGw3650_Para_6)
        Me.Controls.Add(Me.cboGw3650_Para_5)
        Me.Controls.Add(Me.lblGw3650_Para_5)
        Me.Controls.Add(Me.cboGw3650_Para_4)
        Me.Controls.Add(Me.lblGw3650_Para_4)
        Me.Controls.Add(Me.cboGw3650_Para_3)
        Me.Controls.Add(Me.lblGw3650_Para_3)
        Me.Controls.Add(Me.cboGw3650_Para_2)
        Me.Controls.Add(Me.lblGw3650_Para_2)
        Me.Controls.Add(Me.cboGw3650_Para_1)
        Me.Controls.Add(Me.lblGw3650_Para_1)
        Me.Controls.Add(Me.cboGw3650_Para_0)
        Me.Controls.Add(Me.lblGw3650_Para_0)
        Me.Controls.Add(Me.txtGw3650_2005)
        Me.Controls.Add(Me.lblGw3650_2005)
        Me.Controls.Add(Me.txtGw3650_2004)
        Me.Controls.Add(Me.lblGw3650_2004)
        Me.Controls.Add(Me.txtGw3650_2003)
        Me.Controls.Add(Me.lblGw3650_2003)
        Me.Controls.Add(Me.txtGw3650_2002)
        Me.Controls.Add(Me.lblGw3650_2002)
        Me.Controls.Add(Me.txtGw3650_5)
        Me.Controls.Add(Me.lblGw3650_5)
        Me.Controls.Add(Me.txtGw3650_4)
        Me.Controls.Add(Me.lblGw3650_4)
        Me.Controls.Add(Me.txtGw3650_3)
        Me.Controls.Add(Me.lblGw3650_3)
        Me.Controls.Add(Me.txtGw3650_2)
        Me.Controls.Add(Me.lblGw3650_2)
        Me.Controls.Add(Me.cboGw3650_1)
        Me.Controls.Add(Me.lblGw3650_1)
        Me.Controls.Add(Me.txtGw3650_0)
        Me.Controls.Add(Me.lblGw3650_0)
        Me.Name = "frmGw3650"
        Me.Text = "frmGw3650"
        Me.tabctl_0.ResumeLayout(False)
        Me.Panel40.ResumeLayout(False)
        Me.Panel40.PerformLayout()
        Me.Panel39.ResumeLayout(False)
        Me.Panel39.PerformLayout()
        Me.Panel38.ResumeLayout(False)
        Me.Panel38.PerformLayout()
        Me.Panel37.ResumeLayout(False)
        Me.Panel37.PerformLayout()
        Me.Panel36.ResumeLayout(False)
        Me.Panel36.PerformLayout()
        Me.Panel35.ResumeLayout(False)
        Me.Panel35.PerformLayout()
        Me.Panel34.ResumeLayout(False)
        Me.Panel34.PerformLayout()
        Me.Panel33.ResumeLayout(False)
        Me.Panel33.PerformLayout()
        Me.Panel32.ResumeLayout(False)
        Me.Panel32.PerformLayout()
        Me.Panel31.ResumeLayout(False)
        Me.Panel31.PerformLayout()
        Me.Panel30.ResumeLayout(False)
        Me.Panel30.PerformLayout()
        Me.Panel29.ResumeLayout(False)
        Me.Panel29.PerformLayout()
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblGw3650_0 As System.Windows.Forms.Label
    Friend WithEvents txtGw3650_0 As System.Windows.Forms.TextBox
    Friend WithEvents lblGw3650_1 As System.Windows.Forms.Label
    Friend WithEvents cboGw3650_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblGw3650_2 As System.Windows.Forms.Label
    Friend WithEvents txtGw3650_2 As System.Windows.Forms.TextBox
    Friend WithEvents lblGw3650_3 As System.Windows.Forms.Label
    Friend WithEvents txtGw3650_3 As System.Windows.Forms.TextBox
    Friend WithEvents lblGw3650_4 As System.Windows.Forms.Label
    Friend WithEvents txtGw3650_4 As System.Windows.Forms.TextBox
    Friend WithEvents lblGw3650_5 As System.Windows.Forms.Label
    Friend WithEvents txtGw3650_5 As System.Windows.Forms.TextBox
    Friend WithEvents lblGw3650_2002 As System.Windows.Forms.Label
    Friend WithEvents txtGw3650_2002 As System.Windows.Forms.TextBox
    Friend WithEvents lblGw3650_2003 As System.Windows.Forms.Label
    Friend WithEvents txtGw3650_2003 As System.Windows.Forms.TextBox
    Friend WithEvents lblGw3650_2004 As System.Windows.Forms.Label
    Friend WithEvents txtGw3650_2004 As System.Windows.Forms.TextBox
    Friend WithEvents lblGw3650_2005 As System.Windows.Forms.Label
    Friend WithEvents txtGw3650_2005 As System.Windows.Forms.TextBox
    Friend WithEvents lblGw3650_Para_0 As System.Windows.Forms.Label
    Friend WithEvents cboGw3650_Para_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblGw3650_Para_1 As System.Windows.Forms.Label
    Friend WithEvents cboGw3650_Para_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblGw3650_Para_2 As System.Windows.Forms.Label
    Friend WithEvents cboGw3650_Para_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblGw3650_Para_3 As System.Windows.Forms.Label
    Friend WithEvents cboGw3650_Para_3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblGw3650_Para_4 As System.Windows.Forms.Label
    Friend WithEvents cboGw3650_Para_4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblGw3650_Para_5 As System.Windows.Forms.Label
    Friend WithEvents cboGw3650_Para_5 As System.Windows.Forms.ComboBox
    Friend WithEvents lblGw3650_Para_6 As System.Windows.Forms.Label
    Friend WithEvents cboGw3650_Para_6 As System.Windows.Forms.ComboBox
    Friend WithEvents lblGw3650_Para_7 As System.Windows.Forms.Label
    Friend WithEvents cboGw3650_Para_7 As System.Windows.Forms.ComboBox
    Friend WithEvents lblGw3650_Para_100 As System.Windows.Forms.Label
    Friend WithEvents txtGw3650_Para_100 As System.Windows.Forms.TextBox
    Friend WithEvents lblGw3650_Para_101 As System.Windows.Forms.Label
    Friend WithEvents txtGw3650_Para_101 As System.Windows.Forms.TextBox
    Friend WithEvents cboEQ_3190 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3191 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3192 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3193 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3194 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3195 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3196 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3197 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3198 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3199 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3200 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3201 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3202 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3203 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3204 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3205 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3206 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3207 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3208 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3209 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3210 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3211 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3212 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3213 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3214 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3215 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3216 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3217 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3218 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3219 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3220 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3221 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3222 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3223 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3224 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3225 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3226 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3227 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3228 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3229 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3230 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3231 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3232 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3233 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3234 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3235 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3236 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3237 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3238 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3239 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3240 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3241 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3242 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3243 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3244 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_3245 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_9800 As System.Windows.Forms.ComboBox
    Friend WithEvents cboEQ_9801 As System.Windows.Forms.ComboBox
    Friend WithEvents txtGw3650_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtGw3650_13 As System.Windows.Forms.TextBox
    Friend WithEvents cboGw3650_2001 As System.Windows.Forms.ComboBox
    Friend WithEvents txtGw3650_2013 As System.Windows.Forms.TextBox
    Friend WithEvents lblGw3650_6 As System.Windows.Forms.Label
    Friend WithEvents lblGw3650_9 As System.Windows.Forms.Label
    Friend WithEvents lblGw3650_10 As System.Windows.Forms.Label
    Friend WithEvents chkEQ_3190 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEQ_3191 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEQ_3192 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEQ_3193 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEQ_3194 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEQ_3195 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEQ_3196 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEQ_3197 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEQ_3198 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEQ_3199 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEQ_3200 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEQ_3201 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEQ_3202 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEQ_3203 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEQ_3204 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEQ_3205 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGw3650_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGw3650_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGw3650_4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGw3650_5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGw3650_6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGw3650_2006 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGw3650_Para_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGw3650_Para_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGw3650_Para_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGw3650_Para_3 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3190 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3191 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3192 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3193 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3194 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3195 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3196 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3197 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3198 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3199 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3200 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3201 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3202 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3203 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3204 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3205 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3206 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3207 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3208 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3209 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3210 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3211 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3212 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3213 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3214 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3215 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3216 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3217 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3218 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3219 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3220 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3221 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3222 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3223 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3224 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3225 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3226 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3227 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3228 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3229 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3230 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3231 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3232 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3233 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3234 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3235 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3236 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3237 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3238 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3239 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3240 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3241 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3242 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3243 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3244 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3245 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3246 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3247 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3248 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3249 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3250 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3251 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3252 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3253 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3254 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3255 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3256 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3257 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3258 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3259 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3260 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3261 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3262 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3263 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3264 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3265 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3266 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3267 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3268 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3269 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3270 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3271 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3272 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3273 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3274 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3275 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3276 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3277 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3278 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3279 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3280 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3281 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3282 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3283 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3284 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3285 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3286 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3287 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3288 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3289 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3290 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3291 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3292 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3293 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3294 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3295 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3296 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3297 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3298 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3299 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3300 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3301 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel29 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3302 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3303 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3304 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3305 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3306 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3307 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3308 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3309 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel31 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3310 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3311 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3312 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3313 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3314 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3315 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3316 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3317 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel33 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3318 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3319 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3320 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3321 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel34 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3322 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3323 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3324 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3325 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel35 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3326 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3327 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3328 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3329 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel36 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3330 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3331 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3332 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3333 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel37 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3334 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3335 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3336 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3337 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel38 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3338 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3339 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3340 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3341 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel39 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3342 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3343 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3344 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3345 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel40 As System.Windows.Forms.Panel
    Friend WithEvents rbEQ_3346 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3347 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3348 As System.Windows.Forms.RadioButton
    Friend WithEvents rbEQ_3349 As System.Windows.Forms.RadioButton
    Friend WithEvents btnGw3650_0 As System.Windows.Forms.Button
    Friend WithEvents btnGw3650_1 As System.Windows.Forms.Button
    Friend WithEvents btnGw3650_3 As System.Windows.Forms.Button
    Friend WithEvents grbGw3650_1 As System.Windows.Forms.GroupBox
    Friend WithEvents grbGw3650_2 As System.Windows.Forms.GroupBox
    Friend WithEvents grbGw3650_4 As System.Windows.Forms.GroupBox
    Friend WithEvents grbGw3650_6 As System.Windows.Forms.GroupBox
    Friend WithEvents grbGw3650_7 As System.Windows.Forms.GroupBox
    Friend WithEvents grbGw3650_8 As System.Windows.Forms.GroupBox
    Friend WithEvents tabctl_0 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents tmrShowComTime As System.Windows.Forms.Timer
End Class
