<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class solneTro
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Buttons1 As Buttons.Buttons
    Friend WithEvents Buttons2 As Buttons.Buttons
    Friend WithEvents Buttons3 As Buttons.Buttons
    Friend WithEvents Buttons4 As Buttons.Buttons
    Friend WithEvents Buttons5 As Buttons.Buttons
    Friend WithEvents Buttons6 As Buttons.Buttons
    Friend WithEvents Buttons7 As Buttons.Buttons
    Friend WithEvents labDateRange As System.Windows.Forms.Label
    Friend WithEvents btnMonth As Buttons.Buttons
    Friend WithEvents labMessage As System.Windows.Forms.Label
    Friend WithEvents btnYear As Buttons.Buttons
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Buttons1 = New Buttons.Buttons()
        Me.Buttons2 = New Buttons.Buttons()
        Me.Buttons3 = New Buttons.Buttons()
        Me.Buttons4 = New Buttons.Buttons()
        Me.Buttons5 = New Buttons.Buttons()
        Me.Buttons6 = New Buttons.Buttons()
        Me.Buttons7 = New Buttons.Buttons()
        Me.labDateRange = New System.Windows.Forms.Label()
        Me.btnMonth = New Buttons.Buttons()
        Me.labMessage = New System.Windows.Forms.Label()
        Me.btnYear = New Buttons.Buttons()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'Buttons1
        '
        Me.Buttons1.ButtonTheme = Buttons.Buttons.Themes.Office2
        Me.Buttons1.Location = New System.Drawing.Point(0, 48)
        Me.Buttons1.Name = "Buttons1"
        Me.Buttons1.Size = New System.Drawing.Size(56, 48)
        Me.Buttons1.TabIndex = 58
        Me.Buttons1.Tag = ""
        Me.Buttons1.Text = "Sun"
        Me.Buttons1.ThemeColor = System.Drawing.Color.DimGray
        Me.Buttons1.ToggleColor = System.Drawing.Color.Empty
        Me.Buttons1.Transparency = CType(15, Short)
        '
        'Buttons2
        '
        Me.Buttons2.ButtonTheme = Buttons.Buttons.Themes.Office2
        Me.Buttons2.Location = New System.Drawing.Point(56, 48)
        Me.Buttons2.Name = "Buttons2"
        Me.Buttons2.Size = New System.Drawing.Size(56, 48)
        Me.Buttons2.TabIndex = 59
        Me.Buttons2.Tag = ""
        Me.Buttons2.Text = "Mon"
        Me.Buttons2.ThemeColor = System.Drawing.Color.DimGray
        Me.Buttons2.ToggleColor = System.Drawing.Color.Empty
        Me.Buttons2.Transparency = CType(15, Short)
        '
        'Buttons3
        '
        Me.Buttons3.ButtonTheme = Buttons.Buttons.Themes.Office2
        Me.Buttons3.Location = New System.Drawing.Point(112, 48)
        Me.Buttons3.Name = "Buttons3"
        Me.Buttons3.Size = New System.Drawing.Size(56, 48)
        Me.Buttons3.TabIndex = 60
        Me.Buttons3.Tag = ""
        Me.Buttons3.Text = "Tue"
        Me.Buttons3.ThemeColor = System.Drawing.Color.DimGray
        Me.Buttons3.ToggleColor = System.Drawing.Color.Empty
        Me.Buttons3.Transparency = CType(15, Short)
        '
        'Buttons4
        '
        Me.Buttons4.ButtonTheme = Buttons.Buttons.Themes.Office2
        Me.Buttons4.Location = New System.Drawing.Point(168, 48)
        Me.Buttons4.Name = "Buttons4"
        Me.Buttons4.Size = New System.Drawing.Size(56, 48)
        Me.Buttons4.TabIndex = 61
        Me.Buttons4.Tag = ""
        Me.Buttons4.Text = "Wed"
        Me.Buttons4.ThemeColor = System.Drawing.Color.DimGray
        Me.Buttons4.ToggleColor = System.Drawing.Color.Empty
        Me.Buttons4.Transparency = CType(15, Short)
        '
        'Buttons5
        '
        Me.Buttons5.ButtonTheme = Buttons.Buttons.Themes.Office2
        Me.Buttons5.Location = New System.Drawing.Point(224, 48)
        Me.Buttons5.Name = "Buttons5"
        Me.Buttons5.Size = New System.Drawing.Size(56, 48)
        Me.Buttons5.TabIndex = 62
        Me.Buttons5.Tag = ""
        Me.Buttons5.Text = "Thu"
        Me.Buttons5.ThemeColor = System.Drawing.Color.DimGray
        Me.Buttons5.ToggleColor = System.Drawing.Color.Empty
        Me.Buttons5.Transparency = CType(15, Short)
        '
        'Buttons6
        '
        Me.Buttons6.ButtonTheme = Buttons.Buttons.Themes.Office2
        Me.Buttons6.Location = New System.Drawing.Point(280, 48)
        Me.Buttons6.Name = "Buttons6"
        Me.Buttons6.Size = New System.Drawing.Size(56, 48)
        Me.Buttons6.TabIndex = 63
        Me.Buttons6.Tag = ""
        Me.Buttons6.Text = "Fri"
        Me.Buttons6.ThemeColor = System.Drawing.Color.DimGray
        Me.Buttons6.ToggleColor = System.Drawing.Color.Empty
        Me.Buttons6.Transparency = CType(15, Short)
        '
        'Buttons7
        '
        Me.Buttons7.ButtonTheme = Buttons.Buttons.Themes.Office2
        Me.Buttons7.Location = New System.Drawing.Point(336, 48)
        Me.Buttons7.Name = "Buttons7"
        Me.Buttons7.Size = New System.Drawing.Size(56, 48)
        Me.Buttons7.TabIndex = 64
        Me.Buttons7.Tag = ""
        Me.Buttons7.Text = "Sat"
        Me.Buttons7.ThemeColor = System.Drawing.Color.DimGray
        Me.Buttons7.ToggleColor = System.Drawing.Color.Empty
        Me.Buttons7.Transparency = CType(15, Short)
        '
        'labDateRange
        '
        Me.labDateRange.BackColor = System.Drawing.Color.LightSteelBlue
        Me.labDateRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDateRange.ForeColor = System.Drawing.Color.Black
        Me.labDateRange.Location = New System.Drawing.Point(112, 0)
        Me.labDateRange.Name = "labDateRange"
        Me.labDateRange.Size = New System.Drawing.Size(280, 48)
        Me.labDateRange.TabIndex = 65
        Me.labDateRange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnMonth
        '
        Me.btnMonth.ButtonTheme = Buttons.Buttons.Themes.Office2
        Me.btnMonth.Location = New System.Drawing.Point(0, 0)
        Me.btnMonth.Name = "btnMonth"
        Me.btnMonth.Size = New System.Drawing.Size(56, 48)
        Me.btnMonth.TabIndex = 66
        Me.btnMonth.Tag = "1"
        Me.btnMonth.ThemeColor = System.Drawing.Color.Silver
        Me.btnMonth.ToggleColor = System.Drawing.Color.Empty
        Me.btnMonth.Transparency = CType(15, Short)
        '
        'labMessage
        '
        Me.labMessage.BackColor = System.Drawing.Color.LightSteelBlue
        Me.labMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMessage.Location = New System.Drawing.Point(112, 336)
        Me.labMessage.Name = "labMessage"
        Me.labMessage.Size = New System.Drawing.Size(280, 48)
        Me.labMessage.TabIndex = 67
        Me.labMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnYear
        '
        Me.btnYear.ButtonTheme = Buttons.Buttons.Themes.Office2
        Me.btnYear.Location = New System.Drawing.Point(56, 0)
        Me.btnYear.Name = "btnYear"
        Me.btnYear.Size = New System.Drawing.Size(56, 48)
        Me.btnYear.TabIndex = 68
        Me.btnYear.Tag = "1"
        Me.btnYear.ThemeColor = System.Drawing.Color.Silver
        Me.btnYear.ToggleColor = System.Drawing.Color.Empty
        Me.btnYear.Transparency = CType(15, Short)
        '
        'solneTro
        '
        Me.Controls.Add(Me.btnYear)
        Me.Controls.Add(Me.labMessage)
        Me.Controls.Add(Me.btnMonth)
        Me.Controls.Add(Me.labDateRange)
        Me.Controls.Add(Me.Buttons7)
        Me.Controls.Add(Me.Buttons6)
        Me.Controls.Add(Me.Buttons5)
        Me.Controls.Add(Me.Buttons4)
        Me.Controls.Add(Me.Buttons3)
        Me.Controls.Add(Me.Buttons2)
        Me.Controls.Add(Me.Buttons1)
        Me.Name = "solneTro"
        Me.Size = New System.Drawing.Size(392, 384)
        Me.ResumeLayout(False)

    End Sub

End Class
