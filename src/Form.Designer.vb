Partial Class Form
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents TubB As System.Windows.Forms.TextBox
    Friend WithEvents TotalEvent As System.Windows.Forms.TextBox
    Friend WithEvents TubA As System.Windows.Forms.TextBox
    Friend WithEvents InA As System.Windows.Forms.TextBox
    Friend WithEvents ThresholdLine As System.Windows.Forms.PictureBox
    Friend WithEvents ThresholdControl As System.Windows.Forms.VScrollBar
    Friend WithEvents StartButton As System.Windows.Forms.Button
    Friend WithEvents OutA As System.Windows.Forms.TextBox
    Friend WithEvents OutB As System.Windows.Forms.TextBox
    Friend WithEvents BlockA As System.Windows.Forms.TextBox
    Friend WithEvents BlockB As System.Windows.Forms.TextBox
    Friend WithEvents InB As System.Windows.Forms.TextBox
    Friend WithEvents ResetButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents TubGraph As System.Windows.Forms.PictureBox
    Friend WithEvents Tubfull As System.Windows.Forms.PictureBox
    Friend WithEvents TubAfull As System.Windows.Forms.PictureBox
    Friend WithEvents TubAGraph As System.Windows.Forms.PictureBox
    Friend WithEvents TubBGraph As System.Windows.Forms.PictureBox
    Friend WithEvents TubBfull As System.Windows.Forms.PictureBox
    Friend WithEvents Version As System.Windows.Forms.Label
    Friend WithEvents OBLELIN_Logo As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents AutoButton As System.Windows.Forms.Button
    Friend WithEvents Tub As System.Windows.Forms.TextBox
    Friend WithEvents DropA As System.Windows.Forms.TextBox
    Friend WithEvents DropB As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AcceptedA As System.Windows.Forms.TextBox
    Friend WithEvents AcceptedB As System.Windows.Forms.TextBox
    Friend WithEvents TimeCount As System.Windows.Forms.TextBox
    Friend WithEvents InASpeed As System.Windows.Forms.VScrollBar
    Friend WithEvents InASpeedDis As System.Windows.Forms.TextBox
    Friend WithEvents OutASpeed As System.Windows.Forms.VScrollBar
    Friend WithEvents OutASpeedDis As System.Windows.Forms.TextBox
    Friend WithEvents OutBSpeed As System.Windows.Forms.VScrollBar
    Friend WithEvents InBSpeedDis As System.Windows.Forms.TextBox
    Friend WithEvents OutBSpeedDis As System.Windows.Forms.TextBox
    Friend WithEvents InBSpeed As System.Windows.Forms.VScrollBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Threshold As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Danger As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form))
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.TubB = New System.Windows.Forms.TextBox()
        Me.TotalEvent = New System.Windows.Forms.TextBox()
        Me.TubA = New System.Windows.Forms.TextBox()
        Me.InA = New System.Windows.Forms.TextBox()
        Me.ThresholdLine = New System.Windows.Forms.PictureBox()
        Me.ThresholdControl = New System.Windows.Forms.VScrollBar()
        Me.StartButton = New System.Windows.Forms.Button()
        Me.OutA = New System.Windows.Forms.TextBox()
        Me.OutB = New System.Windows.Forms.TextBox()
        Me.BlockA = New System.Windows.Forms.TextBox()
        Me.BlockB = New System.Windows.Forms.TextBox()
        Me.InB = New System.Windows.Forms.TextBox()
        Me.ResetButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.Tubfull = New System.Windows.Forms.PictureBox()
        Me.TubGraph = New System.Windows.Forms.PictureBox()
        Me.TubAGraph = New System.Windows.Forms.PictureBox()
        Me.TubAfull = New System.Windows.Forms.PictureBox()
        Me.TubBGraph = New System.Windows.Forms.PictureBox()
        Me.TubBfull = New System.Windows.Forms.PictureBox()
        Me.Version = New System.Windows.Forms.Label()
        Me.OBLELIN_Logo = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DropA = New System.Windows.Forms.TextBox()
        Me.Tub = New System.Windows.Forms.TextBox()
        Me.DropB = New System.Windows.Forms.TextBox()
        Me.AutoButton = New System.Windows.Forms.Button()
        Me.InASpeedDis = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AcceptedA = New System.Windows.Forms.TextBox()
        Me.AcceptedB = New System.Windows.Forms.TextBox()
        Me.TimeCount = New System.Windows.Forms.TextBox()
        Me.InASpeed = New System.Windows.Forms.VScrollBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.OutBSpeed = New System.Windows.Forms.VScrollBar()
        Me.OutBSpeedDis = New System.Windows.Forms.TextBox()
        Me.InBSpeedDis = New System.Windows.Forms.TextBox()
        Me.InBSpeed = New System.Windows.Forms.VScrollBar()
        Me.OutASpeed = New System.Windows.Forms.VScrollBar()
        Me.OutASpeedDis = New System.Windows.Forms.TextBox()
        Me.Panel = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Threshold = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Danger = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer
        '
        Me.Timer.Interval = 10
        '
        'TubB
        '
        Me.TubB.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.TubB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TubB.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TubB.Location = New System.Drawing.Point(184, 536)
        Me.TubB.Name = "TubB"
        Me.TubB.ReadOnly = True
        Me.TubB.Size = New System.Drawing.Size(48, 15)
        Me.TubB.TabIndex = 42
        Me.TubB.TabStop = False
        Me.TubB.Text = "TubB"
        Me.TubB.Visible = False
        '
        'TotalEvent
        '
        Me.TotalEvent.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.TotalEvent.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TotalEvent.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalEvent.Location = New System.Drawing.Point(40, 520)
        Me.TotalEvent.Name = "TotalEvent"
        Me.TotalEvent.ReadOnly = True
        Me.TotalEvent.Size = New System.Drawing.Size(64, 15)
        Me.TotalEvent.TabIndex = 38
        Me.TotalEvent.TabStop = False
        Me.TotalEvent.Text = "TotalEvent"
        Me.TotalEvent.Visible = False
        '
        'TubA
        '
        Me.TubA.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.TubA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TubA.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TubA.Location = New System.Drawing.Point(128, 536)
        Me.TubA.Name = "TubA"
        Me.TubA.ReadOnly = True
        Me.TubA.Size = New System.Drawing.Size(48, 15)
        Me.TubA.TabIndex = 32
        Me.TubA.TabStop = False
        Me.TubA.Text = "TubA"
        Me.TubA.Visible = False
        '
        'InA
        '
        Me.InA.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.InA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.InA.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InA.Location = New System.Drawing.Point(128, 520)
        Me.InA.Name = "InA"
        Me.InA.ReadOnly = True
        Me.InA.Size = New System.Drawing.Size(48, 15)
        Me.InA.TabIndex = 30
        Me.InA.TabStop = False
        Me.InA.Text = "InA"
        Me.InA.Visible = False
        '
        'ThresholdLine
        '
        Me.ThresholdLine.BackColor = System.Drawing.Color.Red
        Me.ThresholdLine.Location = New System.Drawing.Point(235, 300)
        Me.ThresholdLine.Name = "ThresholdLine"
        Me.ThresholdLine.Size = New System.Drawing.Size(180, 2)
        Me.ThresholdLine.TabIndex = 29
        Me.ThresholdLine.TabStop = False
        '
        'ThresholdControl
        '
        Me.ThresholdControl.LargeChange = 100
        Me.ThresholdControl.Location = New System.Drawing.Point(400, 284)
        Me.ThresholdControl.Maximum = 1100
        Me.ThresholdControl.Name = "ThresholdControl"
        Me.ThresholdControl.Size = New System.Drawing.Size(20, 153)
        Me.ThresholdControl.SmallChange = 10
        Me.ThresholdControl.TabIndex = 27
        '
        'StartButton
        '
        Me.StartButton.BackColor = System.Drawing.Color.Gold
        Me.StartButton.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartButton.ForeColor = System.Drawing.Color.Navy
        Me.StartButton.Location = New System.Drawing.Point(561, 520)
        Me.StartButton.Name = "StartButton"
        Me.StartButton.Size = New System.Drawing.Size(72, 40)
        Me.StartButton.TabIndex = 1
        Me.StartButton.Text = "Start"
        '
        'OutA
        '
        Me.OutA.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.OutA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OutA.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutA.Location = New System.Drawing.Point(128, 552)
        Me.OutA.Name = "OutA"
        Me.OutA.ReadOnly = True
        Me.OutA.Size = New System.Drawing.Size(48, 15)
        Me.OutA.TabIndex = 33
        Me.OutA.TabStop = False
        Me.OutA.Text = "OutA"
        Me.OutA.Visible = False
        '
        'OutB
        '
        Me.OutB.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.OutB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OutB.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutB.Location = New System.Drawing.Point(184, 552)
        Me.OutB.Name = "OutB"
        Me.OutB.ReadOnly = True
        Me.OutB.Size = New System.Drawing.Size(48, 15)
        Me.OutB.TabIndex = 34
        Me.OutB.TabStop = False
        Me.OutB.Text = "OutB"
        Me.OutB.Visible = False
        '
        'BlockA
        '
        Me.BlockA.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.BlockA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BlockA.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BlockA.Location = New System.Drawing.Point(48, 536)
        Me.BlockA.Name = "BlockA"
        Me.BlockA.ReadOnly = True
        Me.BlockA.Size = New System.Drawing.Size(48, 15)
        Me.BlockA.TabIndex = 40
        Me.BlockA.TabStop = False
        Me.BlockA.Text = "BlockA"
        Me.BlockA.Visible = False
        '
        'BlockB
        '
        Me.BlockB.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.BlockB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BlockB.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BlockB.Location = New System.Drawing.Point(48, 552)
        Me.BlockB.Name = "BlockB"
        Me.BlockB.ReadOnly = True
        Me.BlockB.Size = New System.Drawing.Size(48, 15)
        Me.BlockB.TabIndex = 41
        Me.BlockB.TabStop = False
        Me.BlockB.Text = "BlockB"
        Me.BlockB.Visible = False
        '
        'InB
        '
        Me.InB.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.InB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.InB.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InB.Location = New System.Drawing.Point(184, 520)
        Me.InB.Name = "InB"
        Me.InB.ReadOnly = True
        Me.InB.Size = New System.Drawing.Size(48, 15)
        Me.InB.TabIndex = 31
        Me.InB.TabStop = False
        Me.InB.Text = "InB"
        Me.InB.Visible = False
        '
        'ResetButton
        '
        Me.ResetButton.BackColor = System.Drawing.Color.Gold
        Me.ResetButton.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.ForeColor = System.Drawing.Color.Navy
        Me.ResetButton.Location = New System.Drawing.Point(723, 520)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(72, 40)
        Me.ResetButton.TabIndex = 3
        Me.ResetButton.Text = "Reset"
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.Color.Gold
        Me.CloseButton.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.ForeColor = System.Drawing.Color.Navy
        Me.CloseButton.Location = New System.Drawing.Point(804, 520)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(72, 40)
        Me.CloseButton.TabIndex = 4
        Me.CloseButton.Text = "Close"
        '
        'Tubfull
        '
        Me.Tubfull.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.Tubfull.Location = New System.Drawing.Point(235, 300)
        Me.Tubfull.Name = "Tubfull"
        Me.Tubfull.Size = New System.Drawing.Size(136, 120)
        Me.Tubfull.TabIndex = 51
        Me.Tubfull.TabStop = False
        '
        'TubGraph
        '
        Me.TubGraph.BackColor = System.Drawing.Color.Blue
        Me.TubGraph.Location = New System.Drawing.Point(276, 420)
        Me.TubGraph.Name = "TubGraph"
        Me.TubGraph.Size = New System.Drawing.Size(0, 0)
        Me.TubGraph.TabIndex = 54
        Me.TubGraph.TabStop = False
        '
        'TubAGraph
        '
        Me.TubAGraph.BackColor = System.Drawing.Color.Blue
        Me.TubAGraph.Location = New System.Drawing.Point(32, 440)
        Me.TubAGraph.Name = "TubAGraph"
        Me.TubAGraph.Size = New System.Drawing.Size(0, 0)
        Me.TubAGraph.TabIndex = 56
        Me.TubAGraph.TabStop = False
        '
        'TubAfull
        '
        Me.TubAfull.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.TubAfull.Location = New System.Drawing.Point(55, 300)
        Me.TubAfull.Name = "TubAfull"
        Me.TubAfull.Size = New System.Drawing.Size(40, 120)
        Me.TubAfull.TabIndex = 55
        Me.TubAfull.TabStop = False
        '
        'TubBGraph
        '
        Me.TubBGraph.BackColor = System.Drawing.Color.Blue
        Me.TubBGraph.Location = New System.Drawing.Point(176, 420)
        Me.TubBGraph.Name = "TubBGraph"
        Me.TubBGraph.Size = New System.Drawing.Size(0, 0)
        Me.TubBGraph.TabIndex = 58
        Me.TubBGraph.TabStop = False
        '
        'TubBfull
        '
        Me.TubBfull.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.TubBfull.Location = New System.Drawing.Point(138, 300)
        Me.TubBfull.Name = "TubBfull"
        Me.TubBfull.Size = New System.Drawing.Size(54, 120)
        Me.TubBfull.TabIndex = 57
        Me.TubBfull.TabStop = False
        '
        'Version
        '
        Me.Version.BackColor = System.Drawing.Color.White
        Me.Version.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Version.Location = New System.Drawing.Point(736, 576)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(152, 16)
        Me.Version.TabIndex = 61
        Me.Version.Text = "Version"
        Me.Version.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OBLELIN_Logo
        '
        Me.OBLELIN_Logo.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.OBLELIN_Logo.Image = CType(resources.GetObject("OBLELIN_Logo.Image"), System.Drawing.Image)
        Me.OBLELIN_Logo.Location = New System.Drawing.Point(565, 16)
        Me.OBLELIN_Logo.Name = "OBLELIN_Logo"
        Me.OBLELIN_Logo.Size = New System.Drawing.Size(305, 127)
        Me.OBLELIN_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.OBLELIN_Logo.TabIndex = 59
        Me.OBLELIN_Logo.TabStop = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(280, 432)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 24)
        Me.Label8.TabIndex = 61
        Me.Label8.Text = "Water Level"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DropA
        '
        Me.DropA.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.DropA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DropA.Font = New System.Drawing.Font("Courier New", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DropA.Location = New System.Drawing.Point(48, 458)
        Me.DropA.Name = "DropA"
        Me.DropA.ReadOnly = True
        Me.DropA.Size = New System.Drawing.Size(56, 24)
        Me.DropA.TabIndex = 63
        Me.DropA.TabStop = False
        Me.DropA.Text = "DropADisplay"
        Me.DropA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tub
        '
        Me.Tub.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.Tub.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tub.Font = New System.Drawing.Font("Courier New", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tub.Location = New System.Drawing.Point(280, 458)
        Me.Tub.Name = "Tub"
        Me.Tub.ReadOnly = True
        Me.Tub.Size = New System.Drawing.Size(56, 24)
        Me.Tub.TabIndex = 64
        Me.Tub.TabStop = False
        Me.Tub.Text = "Tub"
        Me.Tub.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DropB
        '
        Me.DropB.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.DropB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DropB.Font = New System.Drawing.Font("Courier New", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DropB.Location = New System.Drawing.Point(128, 458)
        Me.DropB.Name = "DropB"
        Me.DropB.ReadOnly = True
        Me.DropB.Size = New System.Drawing.Size(72, 24)
        Me.DropB.TabIndex = 65
        Me.DropB.TabStop = False
        Me.DropB.Text = "DropBDisplay"
        Me.DropB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AutoButton
        '
        Me.AutoButton.BackColor = System.Drawing.Color.Gold
        Me.AutoButton.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoButton.ForeColor = System.Drawing.Color.Navy
        Me.AutoButton.Location = New System.Drawing.Point(642, 520)
        Me.AutoButton.Name = "AutoButton"
        Me.AutoButton.Size = New System.Drawing.Size(72, 40)
        Me.AutoButton.TabIndex = 2
        Me.AutoButton.Text = "Auto"
        '
        'InASpeedDis
        '
        Me.InASpeedDis.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.InASpeedDis.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.InASpeedDis.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InASpeedDis.Location = New System.Drawing.Point(32, 192)
        Me.InASpeedDis.Name = "InASpeedDis"
        Me.InASpeedDis.ReadOnly = True
        Me.InASpeedDis.Size = New System.Drawing.Size(32, 15)
        Me.InASpeedDis.TabIndex = 68
        Me.InASpeedDis.TabStop = False
        Me.InASpeedDis.Text = "TextBox2"
        Me.InASpeedDis.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.Label10.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 18)
        Me.Label10.TabIndex = 63
        Me.Label10.Text = "Time :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.Label3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(174, 18)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "Large Water Droplet -"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.Label2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(174, 18)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "Small Water Droplet -"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.Label1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 18)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "Total Accepted :"
        '
        'AcceptedA
        '
        Me.AcceptedA.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.AcceptedA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AcceptedA.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AcceptedA.Location = New System.Drawing.Point(192, 56)
        Me.AcceptedA.Name = "AcceptedA"
        Me.AcceptedA.ReadOnly = True
        Me.AcceptedA.Size = New System.Drawing.Size(80, 15)
        Me.AcceptedA.TabIndex = 44
        Me.AcceptedA.TabStop = False
        Me.AcceptedA.Text = "AcceptedA"
        '
        'AcceptedB
        '
        Me.AcceptedB.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.AcceptedB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AcceptedB.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AcceptedB.Location = New System.Drawing.Point(192, 72)
        Me.AcceptedB.Name = "AcceptedB"
        Me.AcceptedB.ReadOnly = True
        Me.AcceptedB.Size = New System.Drawing.Size(80, 15)
        Me.AcceptedB.TabIndex = 39
        Me.AcceptedB.TabStop = False
        Me.AcceptedB.Text = "AcceptedB"
        '
        'TimeCount
        '
        Me.TimeCount.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.TimeCount.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TimeCount.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimeCount.Location = New System.Drawing.Point(72, 8)
        Me.TimeCount.Name = "TimeCount"
        Me.TimeCount.ReadOnly = True
        Me.TimeCount.Size = New System.Drawing.Size(64, 15)
        Me.TimeCount.TabIndex = 45
        Me.TimeCount.TabStop = False
        Me.TimeCount.Text = "TimeCount"
        '
        'InASpeed
        '
        Me.InASpeed.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.InASpeed.LargeChange = 1000
        Me.InASpeed.Location = New System.Drawing.Point(37, 104)
        Me.InASpeed.Maximum = 5500
        Me.InASpeed.Minimum = 500
        Me.InASpeed.Name = "InASpeed"
        Me.InASpeed.Size = New System.Drawing.Size(20, 88)
        Me.InASpeed.SmallChange = 100
        Me.InASpeed.TabIndex = 67
        Me.InASpeed.Value = 2500
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.AcceptedA)
        Me.Panel1.Controls.Add(Me.AcceptedB)
        Me.Panel1.Controls.Add(Me.TimeCount)
        Me.Panel1.Location = New System.Drawing.Point(565, 165)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(305, 96)
        Me.Panel1.TabIndex = 62
        '
        'OutBSpeed
        '
        Me.OutBSpeed.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.OutBSpeed.LargeChange = 1000
        Me.OutBSpeed.Location = New System.Drawing.Point(245, 104)
        Me.OutBSpeed.Maximum = 5000
        Me.OutBSpeed.Minimum = 1000
        Me.OutBSpeed.Name = "OutBSpeed"
        Me.OutBSpeed.Size = New System.Drawing.Size(20, 88)
        Me.OutBSpeed.SmallChange = 100
        Me.OutBSpeed.TabIndex = 75
        Me.OutBSpeed.Value = 1000
        '
        'OutBSpeedDis
        '
        Me.OutBSpeedDis.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.OutBSpeedDis.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OutBSpeedDis.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutBSpeedDis.Location = New System.Drawing.Point(235, 192)
        Me.OutBSpeedDis.Name = "OutBSpeedDis"
        Me.OutBSpeedDis.ReadOnly = True
        Me.OutBSpeedDis.Size = New System.Drawing.Size(40, 15)
        Me.OutBSpeedDis.TabIndex = 74
        Me.OutBSpeedDis.TabStop = False
        Me.OutBSpeedDis.Text = "TextBox3"
        Me.OutBSpeedDis.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'InBSpeedDis
        '
        Me.InBSpeedDis.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.InBSpeedDis.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.InBSpeedDis.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InBSpeedDis.Location = New System.Drawing.Point(101, 192)
        Me.InBSpeedDis.Name = "InBSpeedDis"
        Me.InBSpeedDis.ReadOnly = True
        Me.InBSpeedDis.Size = New System.Drawing.Size(32, 15)
        Me.InBSpeedDis.TabIndex = 73
        Me.InBSpeedDis.TabStop = False
        Me.InBSpeedDis.Text = "TextBox2"
        Me.InBSpeedDis.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'InBSpeed
        '
        Me.InBSpeed.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.InBSpeed.LargeChange = 1000
        Me.InBSpeed.Location = New System.Drawing.Point(106, 104)
        Me.InBSpeed.Maximum = 5500
        Me.InBSpeed.Minimum = 500
        Me.InBSpeed.Name = "InBSpeed"
        Me.InBSpeed.Size = New System.Drawing.Size(20, 88)
        Me.InBSpeed.SmallChange = 100
        Me.InBSpeed.TabIndex = 72
        Me.InBSpeed.Value = 1000
        '
        'OutASpeed
        '
        Me.OutASpeed.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.OutASpeed.LargeChange = 1000
        Me.OutASpeed.Location = New System.Drawing.Point(176, 104)
        Me.OutASpeed.Maximum = 5000
        Me.OutASpeed.Minimum = 1000
        Me.OutASpeed.Name = "OutASpeed"
        Me.OutASpeed.Size = New System.Drawing.Size(20, 88)
        Me.OutASpeed.SmallChange = 100
        Me.OutASpeed.TabIndex = 71
        Me.OutASpeed.Value = 1000
        '
        'OutASpeedDis
        '
        Me.OutASpeedDis.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.OutASpeedDis.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OutASpeedDis.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutASpeedDis.Location = New System.Drawing.Point(166, 192)
        Me.OutASpeedDis.Name = "OutASpeedDis"
        Me.OutASpeedDis.ReadOnly = True
        Me.OutASpeedDis.Size = New System.Drawing.Size(40, 15)
        Me.OutASpeedDis.TabIndex = 69
        Me.OutASpeedDis.TabStop = False
        Me.OutASpeedDis.Text = "TextBox3"
        Me.OutASpeedDis.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel
        '
        Me.Panel.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.Panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel.Controls.Add(Me.Label9)
        Me.Panel.Controls.Add(Me.Label6)
        Me.Panel.Controls.Add(Me.Label7)
        Me.Panel.Controls.Add(Me.Label5)
        Me.Panel.Controls.Add(Me.InASpeedDis)
        Me.Panel.Controls.Add(Me.InASpeed)
        Me.Panel.Controls.Add(Me.OutBSpeed)
        Me.Panel.Controls.Add(Me.OutBSpeedDis)
        Me.Panel.Controls.Add(Me.OutASpeedDis)
        Me.Panel.Controls.Add(Me.InBSpeedDis)
        Me.Panel.Controls.Add(Me.OutASpeed)
        Me.Panel.Controls.Add(Me.InBSpeed)
        Me.Panel.Controls.Add(Me.Label4)
        Me.Panel.Location = New System.Drawing.Point(565, 285)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(305, 216)
        Me.Panel.TabIndex = 67
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.Label9.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(28, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(250, 36)
        Me.Label9.TabIndex = 79
        Me.Label9.Text = "Water Droplet Speed Control Panel"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.Label6.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(163, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(117, 18)
        Me.Label6.TabIndex = 78
        Me.Label6.Text = "Small   Large"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.Label7.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(163, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(117, 18)
        Me.Label7.TabIndex = 77
        Me.Label7.Text = "Water Outflow"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.Label5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(21, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 18)
        Me.Label5.TabIndex = 76
        Me.Label5.Text = "Small   Large"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.Label4.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(21, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 18)
        Me.Label4.TabIndex = 64
        Me.Label4.Text = "Water Inflow  "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Threshold
        '
        Me.Threshold.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.Threshold.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Threshold.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Threshold.Location = New System.Drawing.Point(392, 272)
        Me.Threshold.Name = "Threshold"
        Me.Threshold.ReadOnly = True
        Me.Threshold.Size = New System.Drawing.Size(35, 15)
        Me.Threshold.TabIndex = 69
        Me.Threshold.TabStop = False
        Me.Threshold.Text = "Threshold"
        Me.Threshold.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(35, 400)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(177, 4)
        Me.PictureBox1.TabIndex = 70
        Me.PictureBox1.TabStop = False
        '
        'Danger
        '
        Me.Danger.BackColor = System.Drawing.Color.Transparent
        Me.Danger.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Danger.ForeColor = System.Drawing.Color.Red
        Me.Danger.Location = New System.Drawing.Point(24, 488)
        Me.Danger.Name = "Danger"
        Me.Danger.Size = New System.Drawing.Size(200, 32)
        Me.Danger.TabIndex = 80
        Me.Danger.Text = "! ! DANGER ! !"
        Me.Danger.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Danger.Visible = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(32, 432)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 27)
        Me.Label11.TabIndex = 81
        Me.Label11.Text = "Small Water Droplet"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(120, 432)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 27)
        Me.Label12.TabIndex = 82
        Me.Label12.Text = "Large Water Droplet"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(153, Byte))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(892, 598)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Danger)
        Me.Controls.Add(Me.Threshold)
        Me.Controls.Add(Me.Panel)
        Me.Controls.Add(Me.AutoButton)
        Me.Controls.Add(Me.DropA)
        Me.Controls.Add(Me.DropB)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Version)
        Me.Controls.Add(Me.ThresholdControl)
        Me.Controls.Add(Me.ThresholdLine)
        Me.Controls.Add(Me.TubBGraph)
        Me.Controls.Add(Me.TubAGraph)
        Me.Controls.Add(Me.TubGraph)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.ResetButton)
        Me.Controls.Add(Me.StartButton)
        Me.Controls.Add(Me.Tubfull)
        Me.Controls.Add(Me.OBLELIN_Logo)
        Me.Controls.Add(Me.TubB)
        Me.Controls.Add(Me.TotalEvent)
        Me.Controls.Add(Me.TubA)
        Me.Controls.Add(Me.InA)
        Me.Controls.Add(Me.OutA)
        Me.Controls.Add(Me.OutB)
        Me.Controls.Add(Me.InB)
        Me.Controls.Add(Me.BlockA)
        Me.Controls.Add(Me.BlockB)
        Me.Controls.Add(Me.Tub)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TubBfull)
        Me.Controls.Add(Me.TubAfull)
        Me.MaximizeBox = False
        Me.Name = "Form"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        Me.Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
