<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmStartUpWizard
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStartUpWizard))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbCountry = New System.Windows.Forms.ComboBox()
        Me.txtZIP = New System.Windows.Forms.TextBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.butSendLicenceKey = New System.Windows.Forms.Button()
        Me.txtLicenceKey = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.butValidate = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cbClimate = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.butCreateClimate = New System.Windows.Forms.Button()
        Me.txtGardenName = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.butOK = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.Label1.Location = New System.Drawing.Point(68, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 45)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(106, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Enregistrez vous"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(106, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(459, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Ce programme est gratuit. Vous devez néanmoins vous enregistrez pour en bénéficie" &
    "r."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(106, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(114, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Votre adresse email :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.Label5.Location = New System.Drawing.Point(68, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(166, 45)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Bienvenue"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(240, 123)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(325, 23)
        Me.txtEmail.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(106, 155)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 15)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Votre pays :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(107, 184)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 15)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Code postal et ville :"
        '
        'cbCountry
        '
        Me.cbCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCountry.FormattingEnabled = True
        Me.cbCountry.Items.AddRange(New Object() {"Afghanistan", "Afrique du Sud", "Albanie", "Algérie", "Allemagne", "Andorre", "Angola", "Anguilla", "Antarctique", "Antigua-et-Barbuda", "Antilles Néerlandaises", "Arabie Saoudite", "Argentine", "Arménie", "Aruba", "Australie", "Autriche", "Azerbaïdjan", "Bahamas", "Bahreïn", "Bangladesh", "Barbade", "Bélarus", "Belgique", "Belize", "Bénin", "Bermudes", "Bhoutan", "Bolivie", "Bosnie-Herzégovine", "Botswana", "Brésil", "Brunéi Darussalam", "Bulgarie", "Burkina Faso", "Burundi", "Cambodge", "Cameroun", "Canada", "Cap-vert", "Chili", "Chine", "Chypre", "Colombie", "Comores", "Costa Rica", "Côte d'Ivoire", "Croatie", "Cuba", "Danemark", "Djibouti", "Dominique", "Égypte", "El Salvador", "Émirats Arabes Unis", "Équateur", "Érythrée", "Espagne", "Estonie", "États Fédérés de Micronésie", "États-Unis", "Éthiopie", "Fédération de Russie", "Fidji", "Finlande", "France", "Gabon", "Gambie", "Géorgie", "Géorgie du Sud et les Îles Sandwich du Sud", "Ghana", "Gibraltar", "Grèce", "Grenade", "Groenland", "Guadeloupe", "Guam", "Guatemala", "Guinée", "Guinée Équatoriale", "Guinée-Bissau", "Guyana", "Guyane Française", "Haïti", "Honduras", "Hong-Kong", "Hongrie", "Île Bouvet", "Île Christmas", "Île de Man", "Île Norfolk", "Îles (malvinas) Falkland", "Îles Åland", "Îles Caïmanes", "Îles Cocos (Keeling)", "Îles Cook", "Îles Féroé", "Îles Heard et Mcdonald", "Îles Mariannes du Nord", "Îles Marshall", "Îles Mineures Éloignées des États-Unis", "Îles Salomon", "Îles Turks et Caïques", "Îles Vierges Britanniques", "Îles Vierges des États-Unis", "Inde", "Indonésie", "Iraq", "Irlande", "Islande", "Israël", "Italie", "Jamahiriya Arabe Libyenne", "Jamaïque", "Japon", "Jordanie", "Kazakhstan", "Kenya", "Kirghizistan", "Kiribati", "Koweït", "Lesotho", "Lettonie", "L'ex-République Yougoslave de Macédoine", "Liban", "Libéria", "Liechtenstein", "Lituanie", "Luxembourg", "Macao", "Madagascar", "Malaisie", "Malawi", "Maldives", "Mali", "Malte", "Maroc", "Martinique", "Maurice", "Mauritanie", "Mayotte", "Mexique", "Monaco", "Mongolie", "Montserrat", "Mozambique", "Myanmar", "Namibie", "Nauru", "Népal", "Nicaragua", "Niger", "Nigéria", "Niué", "Norvège", "Nouvelle-Calédonie", "Nouvelle-Zélande", "Oman", "Ouganda", "Ouzbékistan", "Pakistan", "Palaos", "Panama", "Papouasie-Nouvelle-Guinée", "Paraguay", "Pays-Bas", "Pérou", "Philippines", "Pitcairn", "Pologne", "Polynésie Française", "Porto Rico", "Portugal", "Qatar", "République Arabe Syrienne", "République Centrafricaine", "République de Corée", "République de Moldova", "République Démocratique du Congo", "République Démocratique Populaire Lao", "République Dominicaine", "République du Congo", "République Islamique d'Iran", "République Populaire Démocratique de Corée", "République Tchèque", "République-Unie de Tanzanie", "Réunion", "Roumanie", "Royaume-Uni", "Rwanda", "Sahara Occidental", "Sainte-Hélène", "Sainte-Lucie", "Saint-Kitts-et-Nevis", "Saint-Marin", "Saint-Pierre-et-Miquelon", "Saint-Siège (état de la Cité du Vatican)", "Saint-Vincent-et-les Grenadines", "Samoa", "Samoa Américaines", "Sao Tomé-et-Principe", "Sénégal", "Serbie-et-Monténégro", "Seychelles", "Sierra Leone", "Singapour", "Slovaquie", "Slovénie", "Somalie", "Soudan", "Sri Lanka", "Suède", "Suisse", "Suriname", "Svalbard etÎle Jan Mayen", "Swaziland", "Tadjikistan", "Taïwan", "Tchad", "Terres Australes Françaises", "Territoire Britannique de l'Océan Indien", "Territoire Palestinien Occupé", "Thaïlande", "Timor-Leste", "Togo", "Tokelau", "Tonga", "Trinité-et-Tobago", "Tunisie", "Turkménistan", "Turquie", "Tuvalu", "Ukraine", "Uruguay", "Vanuatu", "Venezuela", "Viet Nam", "Wallis et Futuna", "Yémen", "Zambie", "Zimbabwe"})
        Me.cbCountry.Location = New System.Drawing.Point(240, 152)
        Me.cbCountry.Name = "cbCountry"
        Me.cbCountry.Size = New System.Drawing.Size(325, 23)
        Me.cbCountry.TabIndex = 8
        '
        'txtZIP
        '
        Me.txtZIP.Location = New System.Drawing.Point(240, 181)
        Me.txtZIP.Name = "txtZIP"
        Me.txtZIP.Size = New System.Drawing.Size(75, 23)
        Me.txtZIP.TabIndex = 9
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(321, 181)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(244, 23)
        Me.txtCity.TabIndex = 10
        '
        'butSendLicenceKey
        '
        Me.butSendLicenceKey.Location = New System.Drawing.Point(240, 210)
        Me.butSendLicenceKey.Name = "butSendLicenceKey"
        Me.butSendLicenceKey.Size = New System.Drawing.Size(325, 23)
        Me.butSendLicenceKey.TabIndex = 11
        Me.butSendLicenceKey.Text = "Envoyer le code de vérification par email"
        Me.butSendLicenceKey.UseVisualStyleBackColor = True
        '
        'txtLicenceKey
        '
        Me.txtLicenceKey.Location = New System.Drawing.Point(240, 254)
        Me.txtLicenceKey.Name = "txtLicenceKey"
        Me.txtLicenceKey.Size = New System.Drawing.Size(325, 23)
        Me.txtLicenceKey.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(106, 257)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 15)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Code de vérification :"
        '
        'butValidate
        '
        Me.butValidate.Location = New System.Drawing.Point(240, 283)
        Me.butValidate.Name = "butValidate"
        Me.butValidate.Size = New System.Drawing.Size(325, 23)
        Me.butValidate.TabIndex = 14
        Me.butValidate.Text = "Valider"
        Me.butValidate.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(106, 480)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(377, 15)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Pour commencer à organiser votre potager, vous devrez créer un plan."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(106, 465)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(136, 15)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Créez votre premier plan"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.Label11.Location = New System.Drawing.Point(68, 457)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 45)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "3"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Location = New System.Drawing.Point(106, 349)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(276, 15)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Sélectionner le climat correspondant à votre région"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(106, 334)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(127, 15)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Choisissez votre climat"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.Label14.Location = New System.Drawing.Point(68, 326)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 45)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "2"
        '
        'cbClimate
        '
        Me.cbClimate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClimate.FormattingEnabled = True
        Me.cbClimate.Location = New System.Drawing.Point(240, 378)
        Me.cbClimate.Name = "cbClimate"
        Me.cbClimate.Size = New System.Drawing.Size(325, 23)
        Me.cbClimate.TabIndex = 22
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(106, 381)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(76, 15)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Votre climat :"
        '
        'butCreateClimate
        '
        Me.butCreateClimate.Location = New System.Drawing.Point(240, 407)
        Me.butCreateClimate.Name = "butCreateClimate"
        Me.butCreateClimate.Size = New System.Drawing.Size(325, 23)
        Me.butCreateClimate.TabIndex = 23
        Me.butCreateClimate.Text = "Si votre climat n'est pas dans la liste, créez un nouveau ici"
        Me.butCreateClimate.UseVisualStyleBackColor = True
        '
        'txtGardenName
        '
        Me.txtGardenName.Location = New System.Drawing.Point(240, 507)
        Me.txtGardenName.Name = "txtGardenName"
        Me.txtGardenName.Size = New System.Drawing.Size(325, 23)
        Me.txtGardenName.TabIndex = 25
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(106, 510)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(83, 15)
        Me.Label16.TabIndex = 24
        Me.Label16.Text = "Nom du plan :"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.Sow.My.Resources.Resources.wizard
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 26
        Me.PictureBox1.TabStop = False
        '
        'butOK
        '
        Me.butOK.Location = New System.Drawing.Point(458, 553)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(120, 46)
        Me.butOK.TabIndex = 27
        Me.butOK.Text = "C'est parti !"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.Sow.My.Resources.Resources.draw
        Me.PictureBox2.Location = New System.Drawing.Point(36, 465)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 28
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = Global.Sow.My.Resources.Resources.world
        Me.PictureBox3.Location = New System.Drawing.Point(36, 334)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 29
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = Global.Sow.My.Resources.Resources.checked
        Me.PictureBox4.Location = New System.Drawing.Point(36, 81)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 30
        Me.PictureBox4.TabStop = False
        '
        'frmStartUpWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(599, 626)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.txtGardenName)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.butCreateClimate)
        Me.Controls.Add(Me.cbClimate)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.butValidate)
        Me.Controls.Add(Me.txtLicenceKey)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.butSendLicenceKey)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.txtZIP)
        Me.Controls.Add(Me.cbCountry)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmStartUpWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Assistant de démarrage"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents cbCountry As ComboBox
    Friend WithEvents txtZIP As TextBox
    Friend WithEvents txtCity As TextBox
    Friend WithEvents butSendLicenceKey As Button
    Friend WithEvents txtLicenceKey As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents butValidate As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents cbClimate As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents butCreateClimate As Button
    Friend WithEvents txtGardenName As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents butOK As Button
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
