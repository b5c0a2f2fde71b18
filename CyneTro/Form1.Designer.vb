Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports CHILKATCRYPT2Lib
Imports AxCTHTMLLib
Imports System.IO.File
Imports CTHTMLLib
Imports System.IO.StreamReader
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuItem22 = New System.Windows.Forms.MenuItem
        Me.MenuItem23 = New System.Windows.Forms.MenuItem
        Me.MenuItem24 = New System.Windows.Forms.MenuItem
        Me.MenuItem25 = New System.Windows.Forms.MenuItem
        Me.MenuItem26 = New System.Windows.Forms.MenuItem
        Me.MenuItem27 = New System.Windows.Forms.MenuItem
        Me.MenuItem28 = New System.Windows.Forms.MenuItem
        Me.MenuItem29 = New System.Windows.Forms.MenuItem
        Me.MenuItem30 = New System.Windows.Forms.MenuItem
        Me.MenuItem31 = New System.Windows.Forms.MenuItem
        Me.MenuItem32 = New System.Windows.Forms.MenuItem
        Me.MenuItem33 = New System.Windows.Forms.MenuItem
        Me.MenuItem34 = New System.Windows.Forms.MenuItem
        Me.MenuItem35 = New System.Windows.Forms.MenuItem
        Me.MenuItem36 = New System.Windows.Forms.MenuItem
        Me.MenuItem37 = New System.Windows.Forms.MenuItem
        Me.MenuItem38 = New System.Windows.Forms.MenuItem
        Me.MenuItem39 = New System.Windows.Forms.MenuItem
        Me.MenuItem40 = New System.Windows.Forms.MenuItem
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.TextBox1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.ButtonDivide = New System.Windows.Forms.Button
        Me.ButtonClear = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.ButtonTimes = New System.Windows.Forms.Button
        Me.ButtonFeet = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.ButtonMinus = New System.Windows.Forms.Button
        Me.ButtonInches = New System.Windows.Forms.Button
        Me.Button0 = New System.Windows.Forms.Button
        Me.ButtonPoint = New System.Windows.Forms.Button
        Me.Buttonmm = New System.Windows.Forms.Button
        Me.ButtonPlus = New System.Windows.Forms.Button
        Me.ButtonFractions = New System.Windows.Forms.Button
        Me.ButtonCopy = New System.Windows.Forms.Button
        Me.ButtonEquals = New System.Windows.Forms.Button
        Me.ButtonNothing = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Button10 = New System.Windows.Forms.Button
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3, Me.MenuItem11, Me.MenuItem40, Me.MenuItem8})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2})
        Me.MenuItem1.Text = "&File"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "E&xit"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem5, Me.MenuItem6, Me.MenuItem7})
        Me.MenuItem3.Text = "&Units"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.RadioCheck = True
        Me.MenuItem4.Text = "Feet and Inches"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.RadioCheck = True
        Me.MenuItem5.Text = "Decimal Inches"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.RadioCheck = True
        Me.MenuItem6.Text = "Decimal Feet"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 3
        Me.MenuItem7.RadioCheck = True
        Me.MenuItem7.Text = "Millimeters"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 4
        Me.MenuItem8.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9, Me.MenuItem10, Me.MenuItem38, Me.MenuItem39})
        Me.MenuItem8.Text = "&Help"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 0
        Me.MenuItem9.Text = "Keyboard Help"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 1
        Me.MenuItem10.Text = "About"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 2
        Me.MenuItem11.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem12, Me.MenuItem25, Me.MenuItem22, Me.MenuItem23, Me.MenuItem24, Me.MenuItem26, Me.MenuItem27, Me.MenuItem28, Me.MenuItem29, Me.MenuItem33, Me.MenuItem34, Me.MenuItem35})
        Me.MenuItem11.Text = "&Options"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 0
        Me.MenuItem12.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem13, Me.MenuItem14, Me.MenuItem15, Me.MenuItem16, Me.MenuItem17, Me.MenuItem18, Me.MenuItem19, Me.MenuItem20, Me.MenuItem21})
        Me.MenuItem12.Text = "&Round"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 0
        Me.MenuItem13.RadioCheck = True
        Me.MenuItem13.Text = "1"""
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 1
        Me.MenuItem14.RadioCheck = True
        Me.MenuItem14.Text = "1/2"""
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 2
        Me.MenuItem15.RadioCheck = True
        Me.MenuItem15.Text = "1/4"""
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 3
        Me.MenuItem16.RadioCheck = True
        Me.MenuItem16.Text = "1/8"""
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 4
        Me.MenuItem17.RadioCheck = True
        Me.MenuItem17.Text = "1/16"""
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 5
        Me.MenuItem18.RadioCheck = True
        Me.MenuItem18.Text = "1/32"""
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 6
        Me.MenuItem19.RadioCheck = True
        Me.MenuItem19.Text = "1/64"""
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 7
        Me.MenuItem20.RadioCheck = True
        Me.MenuItem20.Text = "1/128"""
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 8
        Me.MenuItem21.RadioCheck = True
        Me.MenuItem21.Text = "1/256"""
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 2
        Me.MenuItem22.Text = "Close To Tray"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 3
        Me.MenuItem23.Text = "Copy As Decimal"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 4
        Me.MenuItem24.Text = "Hide After Copy"
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 1
        Me.MenuItem25.Text = "-"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 5
        Me.MenuItem26.Text = "Disable Numpad Units"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 6
        Me.MenuItem27.Text = "-"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 7
        Me.MenuItem28.Text = "Show Tape"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 8
        Me.MenuItem29.Text = "Compact Mode"
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 0
        Me.MenuItem30.Text = "Show / Hide"
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 0
        Me.MenuItem31.Text = "Toolbox"
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = 1
        Me.MenuItem32.Text = "Browser"
        '
        'MenuItem33
        '
        Me.MenuItem33.Index = 9
        Me.MenuItem33.Text = "Always On Top"
        '
        'MenuItem34
        '
        Me.MenuItem34.Index = 10
        Me.MenuItem34.Text = "-"
        '
        'MenuItem35
        '
        Me.MenuItem35.Index = 11
        Me.MenuItem35.Text = "Reset Position"
        '
        'MenuItem36
        '
        Me.MenuItem36.Index = 1
        Me.MenuItem36.Text = "-"
        '
        'MenuItem37
        '
        Me.MenuItem37.Index = 2
        Me.MenuItem37.Text = "Exit"
        '
        'MenuItem38
        '
        Me.MenuItem38.Index = 2
        Me.MenuItem38.Text = "-"
        '
        'MenuItem39
        '
        Me.MenuItem39.Index = 3
        Me.MenuItem39.Text = "Purchase"
        '
        'MenuItem40
        '
        Me.MenuItem40.Index = 3
        Me.MenuItem40.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem31, Me.MenuItem32})
        Me.MenuItem40.Text = "&Tools"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem30, Me.MenuItem36, Me.MenuItem37})
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenu = Me.ContextMenu1
        Me.NotifyIcon1.Icon = System.Drawing.Icon.FromHandle(New System.Drawing.Bitmap(16, 16).GetHicon())
        Me.NotifyIcon1.Text = "CyneTro"
        Me.NotifyIcon1.Visible = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 222)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(236, 22)
        Me.StatusBar1.SizingGrip = False
        Me.StatusBar1.TabIndex = 2
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Text = "Units: Feet and Inches"
        Me.StatusBarPanel1.Width = 150
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.StatusBarPanel2.Text = "Round 1/16"""
        Me.StatusBarPanel2.Width = 86
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(4, 4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(228, 24)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button7, Me.Button8, Me.Button9, Me.ButtonDivide, Me.ButtonClear, Me.Button4, Me.Button5, Me.Button6, Me.ButtonTimes, Me.ButtonFeet, Me.Button1, Me.Button2, Me.Button3, Me.ButtonMinus, Me.ButtonInches, Me.Button0, Me.ButtonPoint, Me.Buttonmm, Me.ButtonPlus, Me.ButtonFractions, Me.ButtonCopy, Me.ButtonEquals})
        Me.Panel1.Location = New System.Drawing.Point(4, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(228, 176)
        Me.Panel1.TabIndex = 1
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(0, 0)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(40, 32)
        Me.Button7.TabIndex = 0
        Me.Button7.Text = "7"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(47, 0)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(40, 32)
        Me.Button8.TabIndex = 1
        Me.Button8.Text = "8"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(94, 0)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(40, 32)
        Me.Button9.TabIndex = 2
        Me.Button9.Text = "9"
        '
        'ButtonDivide
        '
        Me.ButtonDivide.Location = New System.Drawing.Point(141, 0)
        Me.ButtonDivide.Name = "ButtonDivide"
        Me.ButtonDivide.Size = New System.Drawing.Size(40, 32)
        Me.ButtonDivide.TabIndex = 3
        Me.ButtonDivide.Text = "/"
        '
        'ButtonClear
        '
        Me.ButtonClear.Location = New System.Drawing.Point(188, 0)
        Me.ButtonClear.Name = "ButtonClear"
        Me.ButtonClear.Size = New System.Drawing.Size(40, 32)
        Me.ButtonClear.TabIndex = 4
        Me.ButtonClear.Text = "C"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(0, 36)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(40, 32)
        Me.Button4.TabIndex = 5
        Me.Button4.Text = "4"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(47, 36)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(40, 32)
        Me.Button5.TabIndex = 6
        Me.Button5.Text = "5"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(94, 36)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(40, 32)
        Me.Button6.TabIndex = 7
        Me.Button6.Text = "6"
        '
        'ButtonTimes
        '
        Me.ButtonTimes.Location = New System.Drawing.Point(141, 36)
        Me.ButtonTimes.Name = "ButtonTimes"
        Me.ButtonTimes.Size = New System.Drawing.Size(40, 32)
        Me.ButtonTimes.TabIndex = 8
        Me.ButtonTimes.Text = "*"
        '
        'ButtonFeet
        '
        Me.ButtonFeet.Location = New System.Drawing.Point(188, 36)
        Me.ButtonFeet.Name = "ButtonFeet"
        Me.ButtonFeet.Size = New System.Drawing.Size(40, 32)
        Me.ButtonFeet.TabIndex = 9
        Me.ButtonFeet.Text = "'"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(0, 72)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 32)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "1"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(47, 72)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(40, 32)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "2"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(94, 72)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(40, 32)
        Me.Button3.TabIndex = 12
        Me.Button3.Text = "3"
        '
        'ButtonMinus
        '
        Me.ButtonMinus.Location = New System.Drawing.Point(141, 72)
        Me.ButtonMinus.Name = "ButtonMinus"
        Me.ButtonMinus.Size = New System.Drawing.Size(40, 32)
        Me.ButtonMinus.TabIndex = 13
        Me.ButtonMinus.Text = "-"
        '
        'ButtonInches
        '
        Me.ButtonInches.Location = New System.Drawing.Point(188, 72)
        Me.ButtonInches.Name = "ButtonInches"
        Me.ButtonInches.Size = New System.Drawing.Size(40, 32)
        Me.ButtonInches.TabIndex = 14
        Me.ButtonInches.Text = """"
        '
        'Button0
        '
        Me.Button0.Location = New System.Drawing.Point(0, 108)
        Me.Button0.Name = "Button0"
        Me.Button0.Size = New System.Drawing.Size(40, 32)
        Me.Button0.TabIndex = 15
        Me.Button0.Text = "0"
        '
        'ButtonPoint
        '
        Me.ButtonPoint.Location = New System.Drawing.Point(47, 108)
        Me.ButtonPoint.Name = "ButtonPoint"
        Me.ButtonPoint.Size = New System.Drawing.Size(40, 32)
        Me.ButtonPoint.TabIndex = 16
        Me.ButtonPoint.Text = "."
        '
        'Buttonmm
        '
        Me.Buttonmm.Location = New System.Drawing.Point(94, 108)
        Me.Buttonmm.Name = "Buttonmm"
        Me.Buttonmm.Size = New System.Drawing.Size(40, 32)
        Me.Buttonmm.TabIndex = 17
        Me.Buttonmm.Text = "mm"
        '
        'ButtonPlus
        '
        Me.ButtonPlus.Location = New System.Drawing.Point(141, 108)
        Me.ButtonPlus.Name = "ButtonPlus"
        Me.ButtonPlus.Size = New System.Drawing.Size(40, 32)
        Me.ButtonPlus.TabIndex = 18
        Me.ButtonPlus.Text = "+"
        '
        'ButtonFractions
        '
        Me.ButtonFractions.Location = New System.Drawing.Point(188, 108)
        Me.ButtonFractions.Name = "ButtonFractions"
        Me.ButtonFractions.Size = New System.Drawing.Size(40, 32)
        Me.ButtonFractions.TabIndex = 19
        Me.ButtonFractions.Text = "n/d"
        '
        'ButtonCopy
        '
        Me.ButtonCopy.Location = New System.Drawing.Point(0, 144)
        Me.ButtonCopy.Name = "ButtonCopy"
        Me.ButtonCopy.Size = New System.Drawing.Size(87, 32)
        Me.ButtonCopy.TabIndex = 20
        Me.ButtonCopy.Text = "Copy"
        '
        'ButtonEquals
        '
        Me.ButtonEquals.Location = New System.Drawing.Point(94, 144)
        Me.ButtonEquals.Name = "ButtonEquals"
        Me.ButtonEquals.Size = New System.Drawing.Size(134, 32)
        Me.ButtonEquals.TabIndex = 21
        Me.ButtonEquals.Text = "="
        '
        'ButtonNothing
        '
        Me.ButtonNothing.Location = New System.Drawing.Point(-8, -8)
        Me.ButtonNothing.Name = "ButtonNothing"
        Me.ButtonNothing.Size = New System.Drawing.Size(1, 1)
        Me.ButtonNothing.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ListBox1)
        Me.Panel2.Controls.Add(Me.Button10)
        Me.Panel2.Location = New System.Drawing.Point(240, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(112, 204)
        Me.Panel2.TabIndex = 4
        '
        'ListBox1
        '
        Me.ListBox1.IntegralHeight = False
        Me.ListBox1.Location = New System.Drawing.Point(0, 0)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(112, 172)
        Me.ListBox1.TabIndex = 0
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(0, 176)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(112, 28)
        Me.Button10.TabIndex = 1
        Me.Button10.Text = "Clear Tape"
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(236, 244)
        Me.Controls.Add(Me.ButtonNothing)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TextBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Text = "CyneTro"
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
