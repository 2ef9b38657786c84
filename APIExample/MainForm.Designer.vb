<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.Logon = New System.Windows.Forms.Button()
        Me.InfoBox = New System.Windows.Forms.TextBox()
        Me.SearchCustodian = New System.Windows.Forms.Button()
        Me.GetAssets = New System.Windows.Forms.Button()
        Me.GetOneAsset = New System.Windows.Forms.Button()
        Me.ChangeXML = New System.Windows.Forms.Button()
        Me.SaveChanged = New System.Windows.Forms.Button()
        Me.CreateNewAsset = New System.Windows.Forms.Button()
        Me.DisposeOfAsset = New System.Windows.Forms.Button()
        Me.DeleteAsset = New System.Windows.Forms.Button()
        Me.GetMultipleAssets = New System.Windows.Forms.Button()
        Me.RunTransform = New System.Windows.Forms.Button()
        Me.GetAssetsAll = New System.Windows.Forms.Button()
        Me.GetAssetsJSON = New System.Windows.Forms.Button()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.cboAccessType = New System.Windows.Forms.ComboBox()
        Me.txtWebsite = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCustom = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GetForm = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Logon
        '
        Me.Logon.Location = New System.Drawing.Point(12, 91)
        Me.Logon.Name = "Logon"
        Me.Logon.Size = New System.Drawing.Size(155, 23)
        Me.Logon.TabIndex = 3
        Me.Logon.Text = "Logon"
        Me.Logon.UseVisualStyleBackColor = True
        '
        'InfoBox
        '
        Me.InfoBox.Location = New System.Drawing.Point(235, 39)
        Me.InfoBox.Multiline = True
        Me.InfoBox.Name = "InfoBox"
        Me.InfoBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.InfoBox.Size = New System.Drawing.Size(620, 515)
        Me.InfoBox.TabIndex = 17
        Me.InfoBox.WordWrap = False
        '
        'SearchCustodian
        '
        Me.SearchCustodian.Location = New System.Drawing.Point(12, 169)
        Me.SearchCustodian.Name = "SearchCustodian"
        Me.SearchCustodian.Size = New System.Drawing.Size(155, 23)
        Me.SearchCustodian.TabIndex = 5
        Me.SearchCustodian.Text = "Search Custodians"
        Me.SearchCustodian.UseVisualStyleBackColor = True
        '
        'GetAssets
        '
        Me.GetAssets.Location = New System.Drawing.Point(12, 198)
        Me.GetAssets.Name = "GetAssets"
        Me.GetAssets.Size = New System.Drawing.Size(155, 23)
        Me.GetAssets.TabIndex = 6
        Me.GetAssets.Text = "Get Custodian Assets"
        Me.GetAssets.UseVisualStyleBackColor = True
        '
        'GetOneAsset
        '
        Me.GetOneAsset.Location = New System.Drawing.Point(12, 353)
        Me.GetOneAsset.Name = "GetOneAsset"
        Me.GetOneAsset.Size = New System.Drawing.Size(155, 23)
        Me.GetOneAsset.TabIndex = 10
        Me.GetOneAsset.Text = "Get One Asset"
        Me.GetOneAsset.UseVisualStyleBackColor = True
        '
        'ChangeXML
        '
        Me.ChangeXML.Location = New System.Drawing.Point(12, 382)
        Me.ChangeXML.Name = "ChangeXML"
        Me.ChangeXML.Size = New System.Drawing.Size(155, 23)
        Me.ChangeXML.TabIndex = 11
        Me.ChangeXML.Text = "Edit ""Get One Asset"" XML "
        Me.ChangeXML.UseVisualStyleBackColor = True
        '
        'SaveChanged
        '
        Me.SaveChanged.Location = New System.Drawing.Point(12, 411)
        Me.SaveChanged.Name = "SaveChanged"
        Me.SaveChanged.Size = New System.Drawing.Size(155, 23)
        Me.SaveChanged.TabIndex = 12
        Me.SaveChanged.Text = "Save Changed XML"
        Me.SaveChanged.UseVisualStyleBackColor = True
        '
        'CreateNewAsset
        '
        Me.CreateNewAsset.Location = New System.Drawing.Point(12, 462)
        Me.CreateNewAsset.Name = "CreateNewAsset"
        Me.CreateNewAsset.Size = New System.Drawing.Size(155, 23)
        Me.CreateNewAsset.TabIndex = 13
        Me.CreateNewAsset.Text = "Create a New Asset"
        Me.CreateNewAsset.UseVisualStyleBackColor = True
        '
        'DisposeOfAsset
        '
        Me.DisposeOfAsset.Location = New System.Drawing.Point(12, 491)
        Me.DisposeOfAsset.Name = "DisposeOfAsset"
        Me.DisposeOfAsset.Size = New System.Drawing.Size(155, 23)
        Me.DisposeOfAsset.TabIndex = 14
        Me.DisposeOfAsset.Text = "Dispose of Asset"
        Me.DisposeOfAsset.UseVisualStyleBackColor = True
        '
        'DeleteAsset
        '
        Me.DeleteAsset.Location = New System.Drawing.Point(12, 520)
        Me.DeleteAsset.Name = "DeleteAsset"
        Me.DeleteAsset.Size = New System.Drawing.Size(155, 23)
        Me.DeleteAsset.TabIndex = 15
        Me.DeleteAsset.Text = "Delete Asset"
        Me.DeleteAsset.UseVisualStyleBackColor = True
        '
        'GetMultipleAssets
        '
        Me.GetMultipleAssets.Location = New System.Drawing.Point(12, 227)
        Me.GetMultipleAssets.Name = "GetMultipleAssets"
        Me.GetMultipleAssets.Size = New System.Drawing.Size(155, 23)
        Me.GetMultipleAssets.TabIndex = 7
        Me.GetMultipleAssets.Text = "Get Assets 1-5"
        Me.GetMultipleAssets.UseVisualStyleBackColor = True
        '
        'RunTransform
        '
        Me.RunTransform.Location = New System.Drawing.Point(12, 552)
        Me.RunTransform.Name = "RunTransform"
        Me.RunTransform.Size = New System.Drawing.Size(155, 23)
        Me.RunTransform.TabIndex = 16
        Me.RunTransform.Text = "Run a Transformation - PDF"
        Me.RunTransform.UseVisualStyleBackColor = True
        '
        'GetAssetsAll
        '
        Me.GetAssetsAll.Location = New System.Drawing.Point(12, 256)
        Me.GetAssetsAll.Name = "GetAssetsAll"
        Me.GetAssetsAll.Size = New System.Drawing.Size(155, 23)
        Me.GetAssetsAll.TabIndex = 8
        Me.GetAssetsAll.Text = "Get All Assets"
        Me.GetAssetsAll.UseVisualStyleBackColor = True
        '
        'GetAssetsJSON
        '
        Me.GetAssetsJSON.Location = New System.Drawing.Point(12, 285)
        Me.GetAssetsJSON.Name = "GetAssetsJSON"
        Me.GetAssetsJSON.Size = New System.Drawing.Size(155, 23)
        Me.GetAssetsJSON.TabIndex = 9
        Me.GetAssetsJSON.Text = "Get Assets - JSON"
        Me.GetAssetsJSON.UseVisualStyleBackColor = True
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(74, 39)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(155, 20)
        Me.txtUsername.TabIndex = 1
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(74, 65)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(155, 20)
        Me.txtPassword.TabIndex = 2
        '
        'cboAccessType
        '
        Me.cboAccessType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccessType.FormattingEnabled = True
        Me.cboAccessType.Items.AddRange(New Object() {"WSDL/SOAP", "Restful"})
        Me.cboAccessType.Location = New System.Drawing.Point(12, 120)
        Me.cboAccessType.Name = "cboAccessType"
        Me.cboAccessType.Size = New System.Drawing.Size(155, 21)
        Me.cboAccessType.TabIndex = 4
        '
        'txtWebsite
        '
        Me.txtWebsite.Location = New System.Drawing.Point(74, 12)
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Size = New System.Drawing.Size(781, 20)
        Me.txtWebsite.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "&Address"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "&User / Key"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "&Password"
        '
        'txtCustom
        '
        Me.txtCustom.Location = New System.Drawing.Point(15, 602)
        Me.txtCustom.Name = "txtCustom"
        Me.txtCustom.Size = New System.Drawing.Size(840, 20)
        Me.txtCustom.TabIndex = 21
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 583)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Custom URL:"
        '
        'GetForm
        '
        Me.GetForm.Location = New System.Drawing.Point(12, 314)
        Me.GetForm.Name = "GetForm"
        Me.GetForm.Size = New System.Drawing.Size(58, 23)
        Me.GetForm.TabIndex = 9
        Me.GetForm.Text = "Get Form"
        Me.GetForm.UseVisualStyleBackColor = True
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(864, 634)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtCustom)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtWebsite)
        Me.Controls.Add(Me.cboAccessType)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.InfoBox)
        Me.Controls.Add(Me.RunTransform)
        Me.Controls.Add(Me.GetForm)
        Me.Controls.Add(Me.GetAssetsJSON)
        Me.Controls.Add(Me.GetAssetsAll)
        Me.Controls.Add(Me.GetMultipleAssets)
        Me.Controls.Add(Me.DeleteAsset)
        Me.Controls.Add(Me.DisposeOfAsset)
        Me.Controls.Add(Me.CreateNewAsset)
        Me.Controls.Add(Me.SaveChanged)
        Me.Controls.Add(Me.ChangeXML)
        Me.Controls.Add(Me.GetOneAsset)
        Me.Controls.Add(Me.GetAssets)
        Me.Controls.Add(Me.SearchCustodian)
        Me.Controls.Add(Me.Logon)
        Me.Icon = DirectCast(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MainForm"
        Me.Text = "garreDex API example"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Logon As System.Windows.Forms.Button
    Friend WithEvents InfoBox As System.Windows.Forms.TextBox
    Friend WithEvents SearchCustodian As System.Windows.Forms.Button
    Friend WithEvents GetAssets As System.Windows.Forms.Button
    Friend WithEvents GetOneAsset As System.Windows.Forms.Button
    Friend WithEvents ChangeXML As System.Windows.Forms.Button
    Friend WithEvents SaveChanged As System.Windows.Forms.Button
    Friend WithEvents CreateNewAsset As System.Windows.Forms.Button
    Friend WithEvents DisposeOfAsset As System.Windows.Forms.Button
    Friend WithEvents DeleteAsset As System.Windows.Forms.Button
    Friend WithEvents GetMultipleAssets As System.Windows.Forms.Button
    Friend WithEvents RunTransform As System.Windows.Forms.Button
    Friend WithEvents GetAssetsAll As System.Windows.Forms.Button
    Friend WithEvents GetAssetsJSON As System.Windows.Forms.Button
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents cboAccessType As System.Windows.Forms.ComboBox
    Friend WithEvents txtWebsite As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCustom As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GetForm As System.Windows.Forms.Button

End Class
