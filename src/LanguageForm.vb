''' <summary>
''' Asks for the interface language on first start. Form1 fills ListBox1 with the languages on
''' offer and reads back the selected row once OK closes the dialog.
''' </summary>
Public Class LanguageForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents btnOK As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(12, 12)
        Me.ListBox1.Size = New System.Drawing.Size(260, 134)
        Me.ListBox1.Name = "ListBox1"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(172, 156)
        Me.btnOK.Size = New System.Drawing.Size(100, 28)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Text = "OK"
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        '
        'LanguageForm
        '
        Me.AcceptButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(284, 196)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.btnOK)
        Me.Name = "LanguageForm"
        Me.Text = "Language"
        Me.ResumeLayout(False)
    End Sub

End Class
