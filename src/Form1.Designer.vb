<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits MicroFour.StrataFrame.UI.Windows.Forms.StandardForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdOPEN = New MicroFour.StrataFrame.UI.Windows.Forms.Button
        Me.cmdAdd = New MicroFour.StrataFrame.UI.Windows.Forms.Button
        Me.cmdWrite = New MicroFour.StrataFrame.UI.Windows.Forms.Button
        Me.Label1 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.Label2 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.Label3 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.Label4 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.cmdDifferent = New MicroFour.StrataFrame.UI.Windows.Forms.Button
        Me.Label5 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.cmdCorrectHash = New MicroFour.StrataFrame.UI.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmdOPEN
        '
        Me.cmdOPEN.Location = New System.Drawing.Point(34, 12)
        Me.cmdOPEN.Name = "cmdOPEN"
        Me.cmdOPEN.ParentContainer = Me
        Me.cmdOPEN.Size = New System.Drawing.Size(247, 23)
        Me.cmdOPEN.TabIndex = 0
        Me.cmdOPEN.Text = "Open or Create XML File"
        '
        'cmdAdd
        '
        Me.cmdAdd.Enabled = False
        Me.cmdAdd.Location = New System.Drawing.Point(34, 41)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.ParentContainer = Me
        Me.cmdAdd.Size = New System.Drawing.Size(247, 23)
        Me.cmdAdd.TabIndex = 1
        Me.cmdAdd.Text = "Add Record"
        '
        'cmdWrite
        '
        Me.cmdWrite.Enabled = False
        Me.cmdWrite.Location = New System.Drawing.Point(34, 70)
        Me.cmdWrite.Name = "cmdWrite"
        Me.cmdWrite.ParentContainer = Me
        Me.cmdWrite.Size = New System.Drawing.Size(247, 23)
        Me.cmdWrite.TabIndex = 2
        Me.cmdWrite.Text = "Write XML File"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.IgnoreManageReadOnlyState = True
        Me.Label1.Location = New System.Drawing.Point(15, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.ParentContainer = Me
        Me.Label1.Size = New System.Drawing.Size(13, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.IgnoreManageReadOnlyState = True
        Me.Label2.Location = New System.Drawing.Point(15, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.ParentContainer = Me
        Me.Label2.Size = New System.Drawing.Size(13, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.IgnoreManageReadOnlyState = True
        Me.Label3.Location = New System.Drawing.Point(15, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.ParentContainer = Me
        Me.Label3.Size = New System.Drawing.Size(13, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "3"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.IgnoreManageReadOnlyState = True
        Me.Label4.Location = New System.Drawing.Point(15, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.ParentContainer = Me
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "4"
        '
        'cmdDifferent
        '
        Me.cmdDifferent.Enabled = False
        Me.cmdDifferent.Location = New System.Drawing.Point(34, 99)
        Me.cmdDifferent.Name = "cmdDifferent"
        Me.cmdDifferent.ParentContainer = Me
        Me.cmdDifferent.Size = New System.Drawing.Size(247, 23)
        Me.cmdDifferent.TabIndex = 6
        Me.cmdDifferent.Text = "Open with Different Validation Key"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.IgnoreManageReadOnlyState = True
        Me.Label5.Location = New System.Drawing.Point(15, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.ParentContainer = Me
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "5"
        '
        'cmdCorrectHash
        '
        Me.cmdCorrectHash.Enabled = False
        Me.cmdCorrectHash.Location = New System.Drawing.Point(34, 128)
        Me.cmdCorrectHash.Name = "cmdCorrectHash"
        Me.cmdCorrectHash.ParentContainer = Me
        Me.cmdCorrectHash.Size = New System.Drawing.Size(247, 23)
        Me.cmdCorrectHash.TabIndex = 8
        Me.cmdCorrectHash.Text = "Re-open with Correct Hash"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(298, 177)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdCorrectHash)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdDifferent)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdWrite)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdOPEN)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.ShowInTaskbar = True
        Me.Text = "XMLBasics Validation Key Sample"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdOPEN As MicroFour.StrataFrame.UI.Windows.Forms.Button
    Friend WithEvents cmdAdd As MicroFour.StrataFrame.UI.Windows.Forms.Button
    Friend WithEvents cmdWrite As MicroFour.StrataFrame.UI.Windows.Forms.Button
    Friend WithEvents Label3 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label2 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label1 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label4 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents cmdDifferent As MicroFour.StrataFrame.UI.Windows.Forms.Button
    Friend WithEvents Label5 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents cmdCorrectHash As MicroFour.StrataFrame.UI.Windows.Forms.Button
End Class
