<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CstmrMngr
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CstmrMngr))
        Me.LabelCode = New System.Windows.Forms.Label
        Me.TextCode = New System.Windows.Forms.TextBox
        Me.LabelLastName = New System.Windows.Forms.Label
        Me.TextLastName = New System.Windows.Forms.TextBox
        Me.LabelFirstName = New System.Windows.Forms.Label
        Me.TextFirstName = New System.Windows.Forms.TextBox
        Me.LabelCompany = New System.Windows.Forms.Label
        Me.TextCompany = New System.Windows.Forms.TextBox
        Me.LabelAddress = New System.Windows.Forms.Label
        Me.TextAddress = New System.Windows.Forms.TextBox
        Me.LabelCity = New System.Windows.Forms.Label
        Me.TextCity = New System.Windows.Forms.TextBox
        Me.LabelState = New System.Windows.Forms.Label
        Me.TextState = New System.Windows.Forms.TextBox
        Me.LabelPostalCode = New System.Windows.Forms.Label
        Me.TextPostalCode = New System.Windows.Forms.TextBox
        Me.LabelPhone = New System.Windows.Forms.Label
        Me.TextPhone = New System.Windows.Forms.TextBox
        Me.LabelEmail = New System.Windows.Forms.Label
        Me.TextEmail = New System.Windows.Forms.TextBox
        Me.LabelTaxXID = New System.Windows.Forms.Label
        Me.TextTaxXID = New System.Windows.Forms.TextBox
        Me.LabelPriceCode = New System.Windows.Forms.Label
        Me.TextPriceCode = New System.Windows.Forms.TextBox
        Me.LabelTaxCode = New System.Windows.Forms.Label
        Me.TextTaxCode = New System.Windows.Forms.TextBox
        Me.CheckAuto = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabelCode
        '
        Me.LabelCode.Location = New System.Drawing.Point(20, 15)
        Me.LabelCode.Name = "LabelCode"
        Me.LabelCode.Size = New System.Drawing.Size(110, 20)
        Me.LabelCode.Text = "Customer Code:"
        '
        'TextCode
        '
        Me.TextCode.Location = New System.Drawing.Point(135, 12)
        Me.TextCode.Name = "TextCode"
        Me.TextCode.Size = New System.Drawing.Size(225, 20)
        Me.TextCode.TabIndex = 0
        '
        'LabelLastName
        '
        Me.LabelLastName.Location = New System.Drawing.Point(20, 41)
        Me.LabelLastName.Name = "LabelLastName"
        Me.LabelLastName.Size = New System.Drawing.Size(110, 20)
        Me.LabelLastName.Text = "Last Name:"
        '
        'TextLastName
        '
        Me.TextLastName.Location = New System.Drawing.Point(135, 38)
        Me.TextLastName.Name = "TextLastName"
        Me.TextLastName.Size = New System.Drawing.Size(225, 20)
        Me.TextLastName.TabIndex = 1
        '
        'LabelFirstName
        '
        Me.LabelFirstName.Location = New System.Drawing.Point(20, 67)
        Me.LabelFirstName.Name = "LabelFirstName"
        Me.LabelFirstName.Size = New System.Drawing.Size(110, 20)
        Me.LabelFirstName.Text = "First Name:"
        '
        'TextFirstName
        '
        Me.TextFirstName.Location = New System.Drawing.Point(135, 64)
        Me.TextFirstName.Name = "TextFirstName"
        Me.TextFirstName.Size = New System.Drawing.Size(225, 20)
        Me.TextFirstName.TabIndex = 2
        '
        'LabelCompany
        '
        Me.LabelCompany.Location = New System.Drawing.Point(20, 93)
        Me.LabelCompany.Name = "LabelCompany"
        Me.LabelCompany.Size = New System.Drawing.Size(110, 20)
        Me.LabelCompany.Text = "Company:"
        '
        'TextCompany
        '
        Me.TextCompany.Location = New System.Drawing.Point(135, 90)
        Me.TextCompany.Name = "TextCompany"
        Me.TextCompany.Size = New System.Drawing.Size(225, 20)
        Me.TextCompany.TabIndex = 3
        '
        'LabelAddress
        '
        Me.LabelAddress.Location = New System.Drawing.Point(20, 119)
        Me.LabelAddress.Name = "LabelAddress"
        Me.LabelAddress.Size = New System.Drawing.Size(110, 20)
        Me.LabelAddress.Text = "Address:"
        '
        'TextAddress
        '
        Me.TextAddress.Location = New System.Drawing.Point(135, 116)
        Me.TextAddress.Name = "TextAddress"
        Me.TextAddress.Size = New System.Drawing.Size(225, 20)
        Me.TextAddress.TabIndex = 4
        '
        'LabelCity
        '
        Me.LabelCity.Location = New System.Drawing.Point(20, 145)
        Me.LabelCity.Name = "LabelCity"
        Me.LabelCity.Size = New System.Drawing.Size(110, 20)
        Me.LabelCity.Text = "City:"
        '
        'TextCity
        '
        Me.TextCity.Location = New System.Drawing.Point(135, 142)
        Me.TextCity.Name = "TextCity"
        Me.TextCity.Size = New System.Drawing.Size(225, 20)
        Me.TextCity.TabIndex = 5
        '
        'LabelState
        '
        Me.LabelState.Location = New System.Drawing.Point(20, 171)
        Me.LabelState.Name = "LabelState"
        Me.LabelState.Size = New System.Drawing.Size(110, 20)
        Me.LabelState.Text = "State:"
        '
        'TextState
        '
        Me.TextState.Location = New System.Drawing.Point(135, 168)
        Me.TextState.Name = "TextState"
        Me.TextState.Size = New System.Drawing.Size(225, 20)
        Me.TextState.TabIndex = 6
        '
        'LabelPostalCode
        '
        Me.LabelPostalCode.Location = New System.Drawing.Point(20, 197)
        Me.LabelPostalCode.Name = "LabelPostalCode"
        Me.LabelPostalCode.Size = New System.Drawing.Size(110, 20)
        Me.LabelPostalCode.Text = "Postal Code:"
        '
        'TextPostalCode
        '
        Me.TextPostalCode.Location = New System.Drawing.Point(135, 194)
        Me.TextPostalCode.Name = "TextPostalCode"
        Me.TextPostalCode.Size = New System.Drawing.Size(225, 20)
        Me.TextPostalCode.TabIndex = 7
        '
        'LabelPhone
        '
        Me.LabelPhone.Location = New System.Drawing.Point(20, 223)
        Me.LabelPhone.Name = "LabelPhone"
        Me.LabelPhone.Size = New System.Drawing.Size(110, 20)
        Me.LabelPhone.Text = "Phone:"
        '
        'TextPhone
        '
        Me.TextPhone.Location = New System.Drawing.Point(135, 220)
        Me.TextPhone.Name = "TextPhone"
        Me.TextPhone.Size = New System.Drawing.Size(225, 20)
        Me.TextPhone.TabIndex = 8
        '
        'LabelEmail
        '
        Me.LabelEmail.Location = New System.Drawing.Point(20, 249)
        Me.LabelEmail.Name = "LabelEmail"
        Me.LabelEmail.Size = New System.Drawing.Size(110, 20)
        Me.LabelEmail.Text = "E-mail:"
        '
        'TextEmail
        '
        Me.TextEmail.Location = New System.Drawing.Point(135, 246)
        Me.TextEmail.Name = "TextEmail"
        Me.TextEmail.Size = New System.Drawing.Size(225, 20)
        Me.TextEmail.TabIndex = 9
        '
        'LabelTaxXID
        '
        Me.LabelTaxXID.Location = New System.Drawing.Point(20, 275)
        Me.LabelTaxXID.Name = "LabelTaxXID"
        Me.LabelTaxXID.Size = New System.Drawing.Size(110, 20)
        Me.LabelTaxXID.Text = "Tax Exempt ID:"
        '
        'TextTaxXID
        '
        Me.TextTaxXID.Location = New System.Drawing.Point(135, 272)
        Me.TextTaxXID.Name = "TextTaxXID"
        Me.TextTaxXID.Size = New System.Drawing.Size(225, 20)
        Me.TextTaxXID.TabIndex = 10
        '
        'LabelPriceCode
        '
        Me.LabelPriceCode.Location = New System.Drawing.Point(20, 301)
        Me.LabelPriceCode.Name = "LabelPriceCode"
        Me.LabelPriceCode.Size = New System.Drawing.Size(110, 20)
        Me.LabelPriceCode.Text = "Price Level:"
        '
        'TextPriceCode
        '
        Me.TextPriceCode.Location = New System.Drawing.Point(135, 298)
        Me.TextPriceCode.Name = "TextPriceCode"
        Me.TextPriceCode.Size = New System.Drawing.Size(225, 20)
        Me.TextPriceCode.TabIndex = 11
        '
        'LabelTaxCode
        '
        Me.LabelTaxCode.Location = New System.Drawing.Point(20, 327)
        Me.LabelTaxCode.Name = "LabelTaxCode"
        Me.LabelTaxCode.Size = New System.Drawing.Size(110, 20)
        Me.LabelTaxCode.Text = "Tax Exempt Code:"
        '
        'TextTaxCode
        '
        Me.TextTaxCode.Location = New System.Drawing.Point(135, 324)
        Me.TextTaxCode.Name = "TextTaxCode"
        Me.TextTaxCode.Size = New System.Drawing.Size(225, 20)
        Me.TextTaxCode.TabIndex = 12
        '
        'CheckAuto
        '
        Me.CheckAuto.Location = New System.Drawing.Point(135, 350)
        Me.CheckAuto.Name = "CheckAuto"
        Me.CheckAuto.Size = New System.Drawing.Size(225, 20)
        Me.CheckAuto.TabIndex = 13
        Me.CheckAuto.Text = "Tax exempt whenever identified"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(20, 380)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 30)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(135, 380)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(110, 30)
        Me.Button3.TabIndex = 15
        Me.Button3.Text = "Change Customer"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(250, 380)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(110, 30)
        Me.Button4.TabIndex = 16
        Me.Button4.Text = "Remove from Sale"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.KEYESCblue
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(20, 418)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(340, 33)
        Me.Button2.TabIndex = 17
        Me.Button2.Text = "      Close"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CstmrMngr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(380, 460)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CheckAuto)
        Me.Controls.Add(Me.TextCode)
        Me.Controls.Add(Me.LabelCode)
        Me.Controls.Add(Me.TextLastName)
        Me.Controls.Add(Me.LabelLastName)
        Me.Controls.Add(Me.TextFirstName)
        Me.Controls.Add(Me.LabelFirstName)
        Me.Controls.Add(Me.TextCompany)
        Me.Controls.Add(Me.LabelCompany)
        Me.Controls.Add(Me.TextAddress)
        Me.Controls.Add(Me.LabelAddress)
        Me.Controls.Add(Me.TextCity)
        Me.Controls.Add(Me.LabelCity)
        Me.Controls.Add(Me.TextState)
        Me.Controls.Add(Me.LabelState)
        Me.Controls.Add(Me.TextPostalCode)
        Me.Controls.Add(Me.LabelPostalCode)
        Me.Controls.Add(Me.TextPhone)
        Me.Controls.Add(Me.LabelPhone)
        Me.Controls.Add(Me.TextEmail)
        Me.Controls.Add(Me.LabelEmail)
        Me.Controls.Add(Me.TextTaxXID)
        Me.Controls.Add(Me.LabelTaxXID)
        Me.Controls.Add(Me.TextPriceCode)
        Me.Controls.Add(Me.LabelPriceCode)
        Me.Controls.Add(Me.TextTaxCode)
        Me.Controls.Add(Me.LabelTaxCode)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CstmrMngr"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelCode As System.Windows.Forms.Label
    Friend WithEvents TextCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelLastName As System.Windows.Forms.Label
    Friend WithEvents TextLastName As System.Windows.Forms.TextBox
    Friend WithEvents LabelFirstName As System.Windows.Forms.Label
    Friend WithEvents TextFirstName As System.Windows.Forms.TextBox
    Friend WithEvents LabelCompany As System.Windows.Forms.Label
    Friend WithEvents TextCompany As System.Windows.Forms.TextBox
    Friend WithEvents LabelAddress As System.Windows.Forms.Label
    Friend WithEvents TextAddress As System.Windows.Forms.TextBox
    Friend WithEvents LabelCity As System.Windows.Forms.Label
    Friend WithEvents TextCity As System.Windows.Forms.TextBox
    Friend WithEvents LabelState As System.Windows.Forms.Label
    Friend WithEvents TextState As System.Windows.Forms.TextBox
    Friend WithEvents LabelPostalCode As System.Windows.Forms.Label
    Friend WithEvents TextPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelPhone As System.Windows.Forms.Label
    Friend WithEvents TextPhone As System.Windows.Forms.TextBox
    Friend WithEvents LabelEmail As System.Windows.Forms.Label
    Friend WithEvents TextEmail As System.Windows.Forms.TextBox
    Friend WithEvents LabelTaxXID As System.Windows.Forms.Label
    Friend WithEvents TextTaxXID As System.Windows.Forms.TextBox
    Friend WithEvents LabelPriceCode As System.Windows.Forms.Label
    Friend WithEvents TextPriceCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelTaxCode As System.Windows.Forms.Label
    Friend WithEvents TextTaxCode As System.Windows.Forms.TextBox
    Friend WithEvents CheckAuto As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
