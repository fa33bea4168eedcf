''' <summary>
''' Shown by FORMAT while the stand erases its memory banks; its button closes it.
''' </summary>
Public Class Form_MSG
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label_MSG As System.Windows.Forms.Label
    Friend WithEvents Button_OK As System.Windows.Forms.Button

    ''' <summary>
    ''' InitializeComponent must run here, since the WithEvents fields stay Nothing until it creates
    ''' the label and button and wires the Click handler.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label_MSG = New System.Windows.Forms.Label()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label_MSG.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_MSG.Location = New System.Drawing.Point(12, 12)
        Me.Label_MSG.Name = "Label_MSG"
        Me.Label_MSG.Size = New System.Drawing.Size(296, 48)
        Me.Label_MSG.Text = "THE STAND MEMORY IS BEING FORMATTED." & vbCrLf & "CLOSE THIS WINDOW WHEN THE STAND HAS FINISHED."
        Me.Label_MSG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button_OK.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button_OK.Location = New System.Drawing.Point(122, 70)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(75, 23)
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = False
        Me.BackColor = System.Drawing.Color.Navy
        Me.ClientSize = New System.Drawing.Size(320, 105)
        Me.Controls.Add(Me.Label_MSG)
        Me.Controls.Add(Me.Button_OK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_MSG"
        Me.Text = "FORMAT"
        Me.ResumeLayout(False)
    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Me.Close()
    End Sub

End Class
