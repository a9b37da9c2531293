Partial Class About
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public Sub New()


		MyBase.New()

      'This call is required by the Windows Form Designer.
      InitializeComponent()
	End Sub
  'Form overrides dispose to clean up the component list.
  Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
    If Disposing Then
      If Not components Is Nothing Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(Disposing)
  End Sub
  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer
  Friend WithEvents CloseButton As System.Windows.Forms.Button
  Friend WithEvents Version As System.Windows.Forms.Label
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(About))
    Me.CloseButton = New System.Windows.Forms.Button
    Me.Version = New System.Windows.Forms.Label
    Me.PictureBox1 = New System.Windows.Forms.PictureBox
    Me.SuspendLayout()
    '
    'CloseButton
    '
    Me.CloseButton.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CloseButton.Location = New System.Drawing.Point(368, 96)
    Me.CloseButton.Name = "CloseButton"
    Me.CloseButton.Size = New System.Drawing.Size(56, 32)
    Me.CloseButton.TabIndex = 49
    Me.CloseButton.Text = "Close"
    '
    'Version
    '
    Me.Version.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Version.Location = New System.Drawing.Point(8, 112)
    Me.Version.Name = "Version"
    Me.Version.Size = New System.Drawing.Size(168, 16)
    Me.Version.TabIndex = 50
    Me.Version.Text = "Version"
    '
    'PictureBox1
    '
    Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
    Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(432, 96)
    Me.PictureBox1.TabIndex = 51
    Me.PictureBox1.TabStop = False
    '
    'About
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
    Me.ClientSize = New System.Drawing.Size(432, 133)
    Me.Controls.Add(Me.PictureBox1)
    Me.Controls.Add(Me.Version)
    Me.Controls.Add(Me.CloseButton)
    Me.Name = "About"
    Me.Text = "About"
    Me.ResumeLayout(False)

  End Sub
#End Region
End Class
