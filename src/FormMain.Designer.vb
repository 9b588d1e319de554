<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.LabelTrackBarA = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.TrackBarA = New System.Windows.Forms.TrackBar()
        Me.ButtonAxD = New System.Windows.Forms.Button()
        Me.LabelA = New System.Windows.Forms.Label()
        Me.ButtonAxU = New System.Windows.Forms.Button()
        Me.ButtonAyD = New System.Windows.Forms.Button()
        Me.ButtonAyU = New System.Windows.Forms.Button()
        Me.GroupBoxA = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBoxC = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LabelTrackBarC = New System.Windows.Forms.Label()
        Me.ButtonCyU = New System.Windows.Forms.Button()
        Me.TrackBarC = New System.Windows.Forms.TrackBar()
        Me.ButtonCxD = New System.Windows.Forms.Button()
        Me.ButtonCyD = New System.Windows.Forms.Button()
        Me.LabelC = New System.Windows.Forms.Label()
        Me.ButtonCxU = New System.Windows.Forms.Button()
        Me.GroupBoxFG = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelTrackBarG = New System.Windows.Forms.Label()
        Me.LabelTrackBarF = New System.Windows.Forms.Label()
        Me.ButtonGyU = New System.Windows.Forms.Button()
        Me.TrackBarG = New System.Windows.Forms.TrackBar()
        Me.ButtonGxD = New System.Windows.Forms.Button()
        Me.ButtonGyD = New System.Windows.Forms.Button()
        Me.LabelG = New System.Windows.Forms.Label()
        Me.ButtonGxU = New System.Windows.Forms.Button()
        Me.ButtonFyU = New System.Windows.Forms.Button()
        Me.TrackBarF = New System.Windows.Forms.TrackBar()
        Me.ButtonFxD = New System.Windows.Forms.Button()
        Me.ButtonFyD = New System.Windows.Forms.Button()
        Me.LabelF = New System.Windows.Forms.Label()
        Me.ButtonFxU = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SerialPortSW = New System.Windows.Forms.Button()
        Me.portnamebox = New System.Windows.Forms.ComboBox()
        Me.RadioButton50X = New System.Windows.Forms.RadioButton()
        Me.RadioButton500X = New System.Windows.Forms.RadioButton()
        Me.GroupBoxM = New System.Windows.Forms.GroupBox()
        Me.statuslabel = New System.Windows.Forms.Label()
        Me.RadioButtonA = New System.Windows.Forms.RadioButton()
        Me.RadioButtonC = New System.Windows.Forms.RadioButton()
        Me.RadioButtonFG = New System.Windows.Forms.RadioButton()
        Me.ButtonBKC = New System.Windows.Forms.Button()
        Me.LabelVol = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.TrackBarA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxA.SuspendLayout()
        Me.GroupBoxC.SuspendLayout()
        CType(Me.TrackBarC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxFG.SuspendLayout()
        CType(Me.TrackBarG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxM.SuspendLayout()
        Me.SuspendLayout()
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 115200
        Me.SerialPort1.ReadBufferSize = 40960
        '
        'LabelTrackBarA
        '
        Me.LabelTrackBarA.AutoSize = True
        Me.LabelTrackBarA.Location = New System.Drawing.Point(422, 21)
        Me.LabelTrackBarA.Name = "LabelTrackBarA"
        Me.LabelTrackBarA.Size = New System.Drawing.Size(29, 12)
        Me.LabelTrackBarA.TabIndex = 98
        Me.LabelTrackBarA.Text = "1200"
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
        '
        'TrackBarA
        '
        Me.TrackBarA.LargeChange = 120
        Me.TrackBarA.Location = New System.Drawing.Point(14, 20)
        Me.TrackBarA.Maximum = 2400
        Me.TrackBarA.Name = "TrackBarA"
        Me.TrackBarA.Size = New System.Drawing.Size(408, 45)
        Me.TrackBarA.TabIndex = 100
        Me.TrackBarA.TickFrequency = 24
        Me.TrackBarA.Value = 1200
        '
        'ButtonAxD
        '
        Me.ButtonAxD.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonAxD.Location = New System.Drawing.Point(14, 71)
        Me.ButtonAxD.Name = "ButtonAxD"
        Me.ButtonAxD.Size = New System.Drawing.Size(65, 33)
        Me.ButtonAxD.TabIndex = 102
        Me.ButtonAxD.Text = "十位-"
        Me.ButtonAxD.UseVisualStyleBackColor = True
        '
        'LabelA
        '
        Me.LabelA.AutoSize = True
        Me.LabelA.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelA.Location = New System.Drawing.Point(175, 68)
        Me.LabelA.Name = "LabelA"
        Me.LabelA.Size = New System.Drawing.Size(38, 27)
        Me.LabelA.TabIndex = 106
        Me.LabelA.Text = "0V"
        Me.LabelA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonAxU
        '
        Me.ButtonAxU.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonAxU.Location = New System.Drawing.Point(104, 71)
        Me.ButtonAxU.Name = "ButtonAxU"
        Me.ButtonAxU.Size = New System.Drawing.Size(65, 33)
        Me.ButtonAxU.TabIndex = 107
        Me.ButtonAxU.Text = "十位+"
        Me.ButtonAxU.UseVisualStyleBackColor = True
        '
        'ButtonAyD
        '
        Me.ButtonAyD.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonAyD.Location = New System.Drawing.Point(261, 71)
        Me.ButtonAyD.Name = "ButtonAyD"
        Me.ButtonAyD.Size = New System.Drawing.Size(65, 33)
        Me.ButtonAyD.TabIndex = 108
        Me.ButtonAyD.Text = "个位-"
        Me.ButtonAyD.UseVisualStyleBackColor = True
        '
        'ButtonAyU
        '
        Me.ButtonAyU.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonAyU.Location = New System.Drawing.Point(364, 71)
        Me.ButtonAyU.Name = "ButtonAyU"
        Me.ButtonAyU.Size = New System.Drawing.Size(65, 33)
        Me.ButtonAyU.TabIndex = 109
        Me.ButtonAyU.Text = "个位+"
        Me.ButtonAyU.UseVisualStyleBackColor = True
        '
        'GroupBoxA
        '
        Me.GroupBoxA.Controls.Add(Me.Label8)
        Me.GroupBoxA.Controls.Add(Me.ButtonAyU)
        Me.GroupBoxA.Controls.Add(Me.TrackBarA)
        Me.GroupBoxA.Controls.Add(Me.ButtonAxD)
        Me.GroupBoxA.Controls.Add(Me.ButtonAyD)
        Me.GroupBoxA.Controls.Add(Me.LabelA)
        Me.GroupBoxA.Controls.Add(Me.ButtonAxU)
        Me.GroupBoxA.Controls.Add(Me.LabelTrackBarA)
        Me.GroupBoxA.Enabled = False
        Me.GroupBoxA.Location = New System.Drawing.Point(12, 114)
        Me.GroupBoxA.Name = "GroupBoxA"
        Me.GroupBoxA.Size = New System.Drawing.Size(454, 119)
        Me.GroupBoxA.TabIndex = 110
        Me.GroupBoxA.TabStop = False
        Me.GroupBoxA.Text = "调零"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(422, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 126
        Me.Label8.Text = "PWM5"
        '
        'GroupBoxC
        '
        Me.GroupBoxC.Controls.Add(Me.Label7)
        Me.GroupBoxC.Controls.Add(Me.LabelTrackBarC)
        Me.GroupBoxC.Controls.Add(Me.ButtonCyU)
        Me.GroupBoxC.Controls.Add(Me.TrackBarC)
        Me.GroupBoxC.Controls.Add(Me.ButtonCxD)
        Me.GroupBoxC.Controls.Add(Me.ButtonCyD)
        Me.GroupBoxC.Controls.Add(Me.LabelC)
        Me.GroupBoxC.Controls.Add(Me.ButtonCxU)
        Me.GroupBoxC.Enabled = False
        Me.GroupBoxC.Location = New System.Drawing.Point(12, 239)
        Me.GroupBoxC.Name = "GroupBoxC"
        Me.GroupBoxC.Size = New System.Drawing.Size(454, 117)
        Me.GroupBoxC.TabIndex = 113
        Me.GroupBoxC.TabStop = False
        Me.GroupBoxC.Text = "低频共模"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(425, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 126
        Me.Label7.Text = "RES1"
        '
        'LabelTrackBarC
        '
        Me.LabelTrackBarC.AutoSize = True
        Me.LabelTrackBarC.Location = New System.Drawing.Point(425, 20)
        Me.LabelTrackBarC.Name = "LabelTrackBarC"
        Me.LabelTrackBarC.Size = New System.Drawing.Size(11, 12)
        Me.LabelTrackBarC.TabIndex = 122
        Me.LabelTrackBarC.Text = "0"
        '
        'ButtonCyU
        '
        Me.ButtonCyU.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonCyU.Location = New System.Drawing.Point(364, 71)
        Me.ButtonCyU.Name = "ButtonCyU"
        Me.ButtonCyU.Size = New System.Drawing.Size(65, 33)
        Me.ButtonCyU.TabIndex = 109
        Me.ButtonCyU.Text = "个位+"
        Me.ButtonCyU.UseVisualStyleBackColor = True
        '
        'TrackBarC
        '
        Me.TrackBarC.Location = New System.Drawing.Point(14, 20)
        Me.TrackBarC.Maximum = 255
        Me.TrackBarC.Name = "TrackBarC"
        Me.TrackBarC.Size = New System.Drawing.Size(415, 45)
        Me.TrackBarC.SmallChange = 5
        Me.TrackBarC.TabIndex = 10
        Me.TrackBarC.TickFrequency = 3
        '
        'ButtonCxD
        '
        Me.ButtonCxD.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonCxD.Location = New System.Drawing.Point(14, 71)
        Me.ButtonCxD.Name = "ButtonCxD"
        Me.ButtonCxD.Size = New System.Drawing.Size(65, 33)
        Me.ButtonCxD.TabIndex = 102
        Me.ButtonCxD.Text = "十位-"
        Me.ButtonCxD.UseVisualStyleBackColor = True
        '
        'ButtonCyD
        '
        Me.ButtonCyD.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonCyD.Location = New System.Drawing.Point(261, 71)
        Me.ButtonCyD.Name = "ButtonCyD"
        Me.ButtonCyD.Size = New System.Drawing.Size(65, 33)
        Me.ButtonCyD.TabIndex = 108
        Me.ButtonCyD.Text = "个位-"
        Me.ButtonCyD.UseVisualStyleBackColor = True
        '
        'LabelC
        '
        Me.LabelC.AutoSize = True
        Me.LabelC.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelC.Location = New System.Drawing.Point(199, 67)
        Me.LabelC.Name = "LabelC"
        Me.LabelC.Size = New System.Drawing.Size(24, 27)
        Me.LabelC.TabIndex = 106
        Me.LabelC.Text = "0"
        Me.LabelC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonCxU
        '
        Me.ButtonCxU.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonCxU.Location = New System.Drawing.Point(104, 71)
        Me.ButtonCxU.Name = "ButtonCxU"
        Me.ButtonCxU.Size = New System.Drawing.Size(65, 33)
        Me.ButtonCxU.TabIndex = 107
        Me.ButtonCxU.Text = "十位+"
        Me.ButtonCxU.UseVisualStyleBackColor = True
        '
        'GroupBoxFG
        '
        Me.GroupBoxFG.Controls.Add(Me.Label4)
        Me.GroupBoxFG.Controls.Add(Me.Label3)
        Me.GroupBoxFG.Controls.Add(Me.LabelTrackBarG)
        Me.GroupBoxFG.Controls.Add(Me.LabelTrackBarF)
        Me.GroupBoxFG.Controls.Add(Me.ButtonGyU)
        Me.GroupBoxFG.Controls.Add(Me.TrackBarG)
        Me.GroupBoxFG.Controls.Add(Me.ButtonGxD)
        Me.GroupBoxFG.Controls.Add(Me.ButtonGyD)
        Me.GroupBoxFG.Controls.Add(Me.LabelG)
        Me.GroupBoxFG.Controls.Add(Me.ButtonGxU)
        Me.GroupBoxFG.Controls.Add(Me.ButtonFyU)
        Me.GroupBoxFG.Controls.Add(Me.TrackBarF)
        Me.GroupBoxFG.Controls.Add(Me.ButtonFxD)
        Me.GroupBoxFG.Controls.Add(Me.ButtonFyD)
        Me.GroupBoxFG.Controls.Add(Me.LabelF)
        Me.GroupBoxFG.Controls.Add(Me.ButtonFxU)
        Me.GroupBoxFG.Enabled = False
        Me.GroupBoxFG.Location = New System.Drawing.Point(528, 114)
        Me.GroupBoxFG.Name = "GroupBoxFG"
        Me.GroupBoxFG.Size = New System.Drawing.Size(470, 243)
        Me.GroupBoxFG.TabIndex = 115
        Me.GroupBoxFG.TabStop = False
        Me.GroupBoxFG.Text = "高频共模"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(435, 147)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 125
        Me.Label4.Text = "PWM2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(435, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 125
        Me.Label3.Text = "PWM1"
        '
        'LabelTrackBarG
        '
        Me.LabelTrackBarG.AutoSize = True
        Me.LabelTrackBarG.Location = New System.Drawing.Point(435, 126)
        Me.LabelTrackBarG.Name = "LabelTrackBarG"
        Me.LabelTrackBarG.Size = New System.Drawing.Size(29, 12)
        Me.LabelTrackBarG.TabIndex = 124
        Me.LabelTrackBarG.Text = "1000"
        '
        'LabelTrackBarF
        '
        Me.LabelTrackBarF.AutoSize = True
        Me.LabelTrackBarF.Location = New System.Drawing.Point(435, 20)
        Me.LabelTrackBarF.Name = "LabelTrackBarF"
        Me.LabelTrackBarF.Size = New System.Drawing.Size(29, 12)
        Me.LabelTrackBarF.TabIndex = 123
        Me.LabelTrackBarF.Text = "1000"
        '
        'ButtonGyU
        '
        Me.ButtonGyU.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonGyU.Location = New System.Drawing.Point(370, 177)
        Me.ButtonGyU.Name = "ButtonGyU"
        Me.ButtonGyU.Size = New System.Drawing.Size(65, 33)
        Me.ButtonGyU.TabIndex = 115
        Me.ButtonGyU.Text = "个位+"
        Me.ButtonGyU.UseVisualStyleBackColor = True
        '
        'TrackBarG
        '
        Me.TrackBarG.LargeChange = 60
        Me.TrackBarG.Location = New System.Drawing.Point(14, 126)
        Me.TrackBarG.Maximum = 1000
        Me.TrackBarG.Name = "TrackBarG"
        Me.TrackBarG.Size = New System.Drawing.Size(421, 45)
        Me.TrackBarG.TabIndex = 110
        Me.TrackBarG.TickFrequency = 24
        '
        'ButtonGxD
        '
        Me.ButtonGxD.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonGxD.Location = New System.Drawing.Point(14, 177)
        Me.ButtonGxD.Name = "ButtonGxD"
        Me.ButtonGxD.Size = New System.Drawing.Size(65, 33)
        Me.ButtonGxD.TabIndex = 111
        Me.ButtonGxD.Text = "十位-"
        Me.ButtonGxD.UseVisualStyleBackColor = True
        '
        'ButtonGyD
        '
        Me.ButtonGyD.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonGyD.Location = New System.Drawing.Point(275, 177)
        Me.ButtonGyD.Name = "ButtonGyD"
        Me.ButtonGyD.Size = New System.Drawing.Size(65, 33)
        Me.ButtonGyD.TabIndex = 114
        Me.ButtonGyD.Text = "个位-"
        Me.ButtonGyD.UseVisualStyleBackColor = True
        '
        'LabelG
        '
        Me.LabelG.AutoSize = True
        Me.LabelG.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelG.Location = New System.Drawing.Point(189, 174)
        Me.LabelG.Name = "LabelG"
        Me.LabelG.Size = New System.Drawing.Size(59, 27)
        Me.LabelG.TabIndex = 112
        Me.LabelG.Text = "-15V"
        Me.LabelG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonGxU
        '
        Me.ButtonGxU.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonGxU.Location = New System.Drawing.Point(104, 177)
        Me.ButtonGxU.Name = "ButtonGxU"
        Me.ButtonGxU.Size = New System.Drawing.Size(65, 33)
        Me.ButtonGxU.TabIndex = 113
        Me.ButtonGxU.Text = "十位+"
        Me.ButtonGxU.UseVisualStyleBackColor = True
        '
        'ButtonFyU
        '
        Me.ButtonFyU.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonFyU.Location = New System.Drawing.Point(370, 71)
        Me.ButtonFyU.Name = "ButtonFyU"
        Me.ButtonFyU.Size = New System.Drawing.Size(65, 33)
        Me.ButtonFyU.TabIndex = 109
        Me.ButtonFyU.Text = "个位+"
        Me.ButtonFyU.UseVisualStyleBackColor = True
        '
        'TrackBarF
        '
        Me.TrackBarF.LargeChange = 60
        Me.TrackBarF.Location = New System.Drawing.Point(14, 20)
        Me.TrackBarF.Maximum = 1000
        Me.TrackBarF.Name = "TrackBarF"
        Me.TrackBarF.Size = New System.Drawing.Size(421, 45)
        Me.TrackBarF.TabIndex = 100
        Me.TrackBarF.TickFrequency = 24
        '
        'ButtonFxD
        '
        Me.ButtonFxD.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonFxD.Location = New System.Drawing.Point(14, 71)
        Me.ButtonFxD.Name = "ButtonFxD"
        Me.ButtonFxD.Size = New System.Drawing.Size(65, 33)
        Me.ButtonFxD.TabIndex = 102
        Me.ButtonFxD.Text = "十位-"
        Me.ButtonFxD.UseVisualStyleBackColor = True
        '
        'ButtonFyD
        '
        Me.ButtonFyD.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonFyD.Location = New System.Drawing.Point(275, 71)
        Me.ButtonFyD.Name = "ButtonFyD"
        Me.ButtonFyD.Size = New System.Drawing.Size(65, 33)
        Me.ButtonFyD.TabIndex = 108
        Me.ButtonFyD.Text = "个位-"
        Me.ButtonFyD.UseVisualStyleBackColor = True
        '
        'LabelF
        '
        Me.LabelF.AutoSize = True
        Me.LabelF.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelF.Location = New System.Drawing.Point(189, 68)
        Me.LabelF.Name = "LabelF"
        Me.LabelF.Size = New System.Drawing.Size(59, 27)
        Me.LabelF.TabIndex = 106
        Me.LabelF.Text = "-15V"
        Me.LabelF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonFxU
        '
        Me.ButtonFxU.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonFxU.Location = New System.Drawing.Point(104, 71)
        Me.ButtonFxU.Name = "ButtonFxU"
        Me.ButtonFxU.Size = New System.Drawing.Size(65, 33)
        Me.ButtonFxU.TabIndex = 107
        Me.ButtonFxU.Text = "十位+"
        Me.ButtonFxU.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(165, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(0, 12)
        Me.Label6.TabIndex = 99
        '
        'SerialPortSW
        '
        Me.SerialPortSW.Location = New System.Drawing.Point(119, 22)
        Me.SerialPortSW.Name = "SerialPortSW"
        Me.SerialPortSW.Size = New System.Drawing.Size(84, 28)
        Me.SerialPortSW.TabIndex = 0
        Me.SerialPortSW.Text = "打开串口"
        Me.SerialPortSW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SerialPortSW.UseVisualStyleBackColor = True
        '
        'portnamebox
        '
        Me.portnamebox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.portnamebox.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.portnamebox.FormattingEnabled = True
        Me.portnamebox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.portnamebox.Items.AddRange(New Object() {"COM1"})
        Me.portnamebox.Location = New System.Drawing.Point(13, 23)
        Me.portnamebox.Name = "portnamebox"
        Me.portnamebox.Size = New System.Drawing.Size(84, 27)
        Me.portnamebox.TabIndex = 4
        '
        'RadioButton50X
        '
        Me.RadioButton50X.AutoSize = True
        Me.RadioButton50X.Enabled = False
        Me.RadioButton50X.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton50X.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.RadioButton50X.Location = New System.Drawing.Point(232, 21)
        Me.RadioButton50X.Name = "RadioButton50X"
        Me.RadioButton50X.Size = New System.Drawing.Size(110, 29)
        Me.RadioButton50X.TabIndex = 14
        Me.RadioButton50X.Text = "50X模式"
        Me.RadioButton50X.UseVisualStyleBackColor = True
        '
        'RadioButton500X
        '
        Me.RadioButton500X.AutoSize = True
        Me.RadioButton500X.Enabled = False
        Me.RadioButton500X.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton500X.ForeColor = System.Drawing.Color.SaddleBrown
        Me.RadioButton500X.Location = New System.Drawing.Point(350, 22)
        Me.RadioButton500X.Name = "RadioButton500X"
        Me.RadioButton500X.Size = New System.Drawing.Size(122, 29)
        Me.RadioButton500X.TabIndex = 15
        Me.RadioButton500X.Text = "500X模式"
        Me.RadioButton500X.UseVisualStyleBackColor = True
        '
        'GroupBoxM
        '
        Me.GroupBoxM.Controls.Add(Me.statuslabel)
        Me.GroupBoxM.Controls.Add(Me.RadioButton500X)
        Me.GroupBoxM.Controls.Add(Me.RadioButton50X)
        Me.GroupBoxM.Controls.Add(Me.portnamebox)
        Me.GroupBoxM.Controls.Add(Me.SerialPortSW)
        Me.GroupBoxM.Location = New System.Drawing.Point(12, 20)
        Me.GroupBoxM.Name = "GroupBoxM"
        Me.GroupBoxM.Size = New System.Drawing.Size(470, 76)
        Me.GroupBoxM.TabIndex = 111
        Me.GroupBoxM.TabStop = False
        Me.GroupBoxM.Text = "参数"
        '
        'statuslabel
        '
        Me.statuslabel.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.statuslabel.Location = New System.Drawing.Point(125, 29)
        Me.statuslabel.MinimumSize = New System.Drawing.Size(12, 12)
        Me.statuslabel.Name = "statuslabel"
        Me.statuslabel.Size = New System.Drawing.Size(17, 12)
        Me.statuslabel.TabIndex = 116
        '
        'RadioButtonA
        '
        Me.RadioButtonA.AutoSize = True
        Me.RadioButtonA.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RadioButtonA.Enabled = False
        Me.RadioButtonA.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RadioButtonA.Location = New System.Drawing.Point(482, 147)
        Me.RadioButtonA.Name = "RadioButtonA"
        Me.RadioButtonA.Size = New System.Drawing.Size(36, 34)
        Me.RadioButtonA.TabIndex = 116
        Me.RadioButtonA.Text = "调零"
        Me.RadioButtonA.UseVisualStyleBackColor = True
        '
        'RadioButtonC
        '
        Me.RadioButtonC.AutoSize = True
        Me.RadioButtonC.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RadioButtonC.Enabled = False
        Me.RadioButtonC.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RadioButtonC.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RadioButtonC.Location = New System.Drawing.Point(466, 281)
        Me.RadioButtonC.Name = "RadioButtonC"
        Me.RadioButtonC.Size = New System.Drawing.Size(60, 34)
        Me.RadioButtonC.TabIndex = 118
        Me.RadioButtonC.Text = "低频共模"
        Me.RadioButtonC.UseVisualStyleBackColor = True
        '
        'RadioButtonFG
        '
        Me.RadioButtonFG.AutoSize = True
        Me.RadioButtonFG.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RadioButtonFG.Enabled = False
        Me.RadioButtonFG.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RadioButtonFG.Location = New System.Drawing.Point(1004, 218)
        Me.RadioButtonFG.Name = "RadioButtonFG"
        Me.RadioButtonFG.Size = New System.Drawing.Size(60, 34)
        Me.RadioButtonFG.TabIndex = 120
        Me.RadioButtonFG.Text = "高频共模"
        Me.RadioButtonFG.UseVisualStyleBackColor = True
        '
        'ButtonBKC
        '
        Me.ButtonBKC.Enabled = False
        Me.ButtonBKC.Location = New System.Drawing.Point(753, 31)
        Me.ButtonBKC.Name = "ButtonBKC"
        Me.ButtonBKC.Size = New System.Drawing.Size(82, 30)
        Me.ButtonBKC.TabIndex = 121
        Me.ButtonBKC.Text = "数据还原"
        Me.ButtonBKC.UseVisualStyleBackColor = True
        '
        'LabelVol
        '
        Me.LabelVol.AutoSize = True
        Me.LabelVol.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelVol.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.LabelVol.Location = New System.Drawing.Point(546, 36)
        Me.LabelVol.Name = "LabelVol"
        Me.LabelVol.Size = New System.Drawing.Size(137, 25)
        Me.LabelVol.TabIndex = 123
        Me.LabelVol.Text = "探头电压：0V"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(242, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 12)
        Me.Label9.TabIndex = 124
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("方正舒体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(888, 38)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 21)
        Me.Label10.TabIndex = 125
        Me.Label10.Text = "设备已断开"
        '
        'Timer3
        '
        Me.Timer3.Interval = 500
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1064, 392)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.LabelVol)
        Me.Controls.Add(Me.ButtonBKC)
        Me.Controls.Add(Me.RadioButtonFG)
        Me.Controls.Add(Me.RadioButtonC)
        Me.Controls.Add(Me.RadioButtonA)
        Me.Controls.Add(Me.GroupBoxFG)
        Me.Controls.Add(Me.GroupBoxC)
        Me.Controls.Add(Me.GroupBoxM)
        Me.Controls.Add(Me.GroupBoxA)
        Me.Controls.Add(Me.Label6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "差分探头参数设置"
        CType(Me.TrackBarA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxA.ResumeLayout(False)
        Me.GroupBoxA.PerformLayout()
        Me.GroupBoxC.ResumeLayout(False)
        Me.GroupBoxC.PerformLayout()
        CType(Me.TrackBarC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxFG.ResumeLayout(False)
        Me.GroupBoxFG.PerformLayout()
        CType(Me.TrackBarG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxM.ResumeLayout(False)
        Me.GroupBoxM.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

  End Sub
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents LabelTrackBarA As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents TrackBarA As System.Windows.Forms.TrackBar
    Friend WithEvents ButtonAxD As System.Windows.Forms.Button
    Friend WithEvents LabelA As System.Windows.Forms.Label
    Friend WithEvents ButtonAxU As System.Windows.Forms.Button
    Friend WithEvents ButtonAyD As System.Windows.Forms.Button
    Friend WithEvents ButtonAyU As System.Windows.Forms.Button
    Friend WithEvents GroupBoxA As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxC As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonCyU As System.Windows.Forms.Button
    Friend WithEvents TrackBarC As System.Windows.Forms.TrackBar
    Friend WithEvents ButtonCxD As System.Windows.Forms.Button
    Friend WithEvents ButtonCyD As System.Windows.Forms.Button
    Friend WithEvents LabelC As System.Windows.Forms.Label
    Friend WithEvents ButtonCxU As System.Windows.Forms.Button
    Friend WithEvents GroupBoxFG As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonGyU As System.Windows.Forms.Button
    Friend WithEvents TrackBarG As System.Windows.Forms.TrackBar
    Friend WithEvents ButtonGxD As System.Windows.Forms.Button
    Friend WithEvents ButtonGyD As System.Windows.Forms.Button
    Friend WithEvents LabelG As System.Windows.Forms.Label
    Friend WithEvents ButtonGxU As System.Windows.Forms.Button
    Friend WithEvents ButtonFyU As System.Windows.Forms.Button
    Friend WithEvents TrackBarF As System.Windows.Forms.TrackBar
    Friend WithEvents ButtonFxD As System.Windows.Forms.Button
    Friend WithEvents ButtonFyD As System.Windows.Forms.Button
    Friend WithEvents LabelF As System.Windows.Forms.Label
    Friend WithEvents ButtonFxU As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SerialPortSW As System.Windows.Forms.Button
    Friend WithEvents portnamebox As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton50X As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton500X As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxM As System.Windows.Forms.GroupBox
    Friend WithEvents statuslabel As System.Windows.Forms.Label
    Friend WithEvents RadioButtonA As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonC As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonFG As System.Windows.Forms.RadioButton
    Friend WithEvents LabelTrackBarC As System.Windows.Forms.Label
    Friend WithEvents LabelTrackBarF As System.Windows.Forms.Label
    Friend WithEvents LabelTrackBarG As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButtonBKC As System.Windows.Forms.Button
    Friend WithEvents LabelVol As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
End Class
