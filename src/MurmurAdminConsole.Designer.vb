<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MurmurAdminConsole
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
        Me.Tabs = New System.Windows.Forms.TabControl()
        Me.ServerDetails = New System.Windows.Forms.TabPage()
        Me.ServerDetailsSplit = New System.Windows.Forms.SplitContainer()
        Me.ServerListHolder = New System.Windows.Forms.Panel()
        Me.ServerList = New System.Windows.Forms.ListBox()
        Me.ServerListLabelHolder = New System.Windows.Forms.Panel()
        Me.ServerListLabel = New System.Windows.Forms.Label()
        Me.ServerPortBox = New System.Windows.Forms.TextBox()
        Me.ServerPortBoxLabel = New System.Windows.Forms.Label()
        Me.ServerBusBox = New System.Windows.Forms.TextBox()
        Me.ServerBus = New System.Windows.Forms.Label()
        Me.ServerNumber = New System.Windows.Forms.Label()
        Me.VserverNumber = New System.Windows.Forms.NumericUpDown()
        Me.UpdateServer = New System.Windows.Forms.Button()
        Me.RemoveServer = New System.Windows.Forms.Button()
        Me.Disconnect = New System.Windows.Forms.Button()
        Me.ConnectToServer = New System.Windows.Forms.Button()
        Me.AddServer = New System.Windows.Forms.Button()
        Me.ServerAddressBox = New System.Windows.Forms.TextBox()
        Me.ServerAddress = New System.Windows.Forms.Label()
        Me.ServerUsernameBox = New System.Windows.Forms.TextBox()
        Me.ServerUsername = New System.Windows.Forms.Label()
        Me.ServerLabelBox = New System.Windows.Forms.TextBox()
        Me.ServerLabel = New System.Windows.Forms.Label()
        Me.ViewEditPlayers = New System.Windows.Forms.TabPage()
        Me.ViewEditPlayersSplit = New System.Windows.Forms.SplitContainer()
        Me.PlayerListsPanel = New System.Windows.Forms.Panel()
        Me.PlayerList = New System.Windows.Forms.ListBox()
        Me.PlayerListLabelPanel = New System.Windows.Forms.Panel()
        Me.PlayerListLabel = New System.Windows.Forms.Label()
        Me.AddPlayerButton = New System.Windows.Forms.Button()
        Me.RemovePlayer = New System.Windows.Forms.Button()
        Me.EditPlayer = New System.Windows.Forms.Button()
        Me.EditPlayerEmailLabel = New System.Windows.Forms.Label()
        Me.EditPlayerEmailBox = New System.Windows.Forms.TextBox()
        Me.EditPlayerPasswordLabel = New System.Windows.Forms.Label()
        Me.EditPlayerPasswordBox = New System.Windows.Forms.TextBox()
        Me.EditPlayerNameLabel = New System.Windows.Forms.Label()
        Me.EditPlayerNameBox = New System.Windows.Forms.TextBox()
        Me.Tabs.SuspendLayout()
        Me.ServerDetails.SuspendLayout()
        Me.ServerDetailsSplit.Panel1.SuspendLayout()
        Me.ServerDetailsSplit.Panel2.SuspendLayout()
        Me.ServerDetailsSplit.SuspendLayout()
        Me.ServerListHolder.SuspendLayout()
        Me.ServerListLabelHolder.SuspendLayout()
        Me.ViewEditPlayers.SuspendLayout()
        Me.ViewEditPlayersSplit.Panel1.SuspendLayout()
        Me.ViewEditPlayersSplit.Panel2.SuspendLayout()
        Me.ViewEditPlayersSplit.SuspendLayout()
        Me.PlayerListsPanel.SuspendLayout()
        Me.PlayerListLabelPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tabs
        '
        Me.Tabs.Controls.Add(Me.ServerDetails)
        Me.Tabs.Controls.Add(Me.ViewEditPlayers)
        Me.Tabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tabs.Location = New System.Drawing.Point(0, 0)
        Me.Tabs.Margin = New System.Windows.Forms.Padding(0)
        Me.Tabs.Name = "Tabs"
        Me.Tabs.SelectedIndex = 0
        Me.Tabs.Size = New System.Drawing.Size(750, 550)
        Me.Tabs.TabIndex = 0
        '
        'ServerDetails
        '
        Me.ServerDetails.Controls.Add(Me.ServerDetailsSplit)
        Me.ServerDetails.Location = New System.Drawing.Point(4, 22)
        Me.ServerDetails.Name = "ServerDetails"
        Me.ServerDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.ServerDetails.Size = New System.Drawing.Size(742, 524)
        Me.ServerDetails.TabIndex = 3
        Me.ServerDetails.Text = "Server Details"
        Me.ServerDetails.UseVisualStyleBackColor = True
        '
        'ServerDetailsSplit
        '
        Me.ServerDetailsSplit.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ServerDetailsSplit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ServerDetailsSplit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ServerDetailsSplit.Location = New System.Drawing.Point(3, 3)
        Me.ServerDetailsSplit.Name = "ServerDetailsSplit"
        '
        'ServerDetailsSplit.Panel1
        '
        Me.ServerDetailsSplit.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.ServerDetailsSplit.Panel1.Controls.Add(Me.ServerListHolder)
        Me.ServerDetailsSplit.Panel1.Controls.Add(Me.ServerListLabelHolder)
        Me.ServerDetailsSplit.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ServerDetailsSplit.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        '
        'ServerDetailsSplit.Panel2
        '
        Me.ServerDetailsSplit.Panel2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ServerDetailsSplit.Panel2.Controls.Add(Me.ServerPortBox)
        Me.ServerDetailsSplit.Panel2.Controls.Add(Me.ServerPortBoxLabel)
        Me.ServerDetailsSplit.Panel2.Controls.Add(Me.ServerBusBox)
        Me.ServerDetailsSplit.Panel2.Controls.Add(Me.ServerBus)
        Me.ServerDetailsSplit.Panel2.Controls.Add(Me.ServerNumber)
        Me.ServerDetailsSplit.Panel2.Controls.Add(Me.VserverNumber)
        Me.ServerDetailsSplit.Panel2.Controls.Add(Me.UpdateServer)
        Me.ServerDetailsSplit.Panel2.Controls.Add(Me.RemoveServer)
        Me.ServerDetailsSplit.Panel2.Controls.Add(Me.Disconnect)
        Me.ServerDetailsSplit.Panel2.Controls.Add(Me.ConnectToServer)
        Me.ServerDetailsSplit.Panel2.Controls.Add(Me.AddServer)
        Me.ServerDetailsSplit.Panel2.Controls.Add(Me.ServerAddressBox)
        Me.ServerDetailsSplit.Panel2.Controls.Add(Me.ServerAddress)
        Me.ServerDetailsSplit.Panel2.Controls.Add(Me.ServerUsernameBox)
        Me.ServerDetailsSplit.Panel2.Controls.Add(Me.ServerUsername)
        Me.ServerDetailsSplit.Panel2.Controls.Add(Me.ServerLabelBox)
        Me.ServerDetailsSplit.Panel2.Controls.Add(Me.ServerLabel)
        Me.ServerDetailsSplit.Size = New System.Drawing.Size(736, 518)
        Me.ServerDetailsSplit.SplitterDistance = 245
        Me.ServerDetailsSplit.SplitterWidth = 3
        Me.ServerDetailsSplit.TabIndex = 0
        '
        'ServerListHolder
        '
        Me.ServerListHolder.Controls.Add(Me.ServerList)
        Me.ServerListHolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ServerListHolder.Location = New System.Drawing.Point(0, 32)
        Me.ServerListHolder.Name = "ServerListHolder"
        Me.ServerListHolder.Size = New System.Drawing.Size(243, 484)
        Me.ServerListHolder.TabIndex = 1
        '
        'ServerList
        '
        Me.ServerList.BackColor = System.Drawing.SystemColors.Control
        Me.ServerList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ServerList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ServerList.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ServerList.FormattingEnabled = True
        Me.ServerList.ItemHeight = 20
        Me.ServerList.Location = New System.Drawing.Point(0, 0)
        Me.ServerList.Name = "ServerList"
        Me.ServerList.Size = New System.Drawing.Size(243, 484)
        Me.ServerList.Sorted = True
        Me.ServerList.TabIndex = 0
        '
        'ServerListLabelHolder
        '
        Me.ServerListLabelHolder.Controls.Add(Me.ServerListLabel)
        Me.ServerListLabelHolder.Dock = System.Windows.Forms.DockStyle.Top
        Me.ServerListLabelHolder.Location = New System.Drawing.Point(0, 0)
        Me.ServerListLabelHolder.Name = "ServerListLabelHolder"
        Me.ServerListLabelHolder.Size = New System.Drawing.Size(243, 32)
        Me.ServerListLabelHolder.TabIndex = 0
        '
        'ServerListLabel
        '
        Me.ServerListLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ServerListLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ServerListLabel.Location = New System.Drawing.Point(0, 0)
        Me.ServerListLabel.Name = "ServerListLabel"
        Me.ServerListLabel.Size = New System.Drawing.Size(243, 32)
        Me.ServerListLabel.TabIndex = 0
        Me.ServerListLabel.Text = "Server List"
        '
        'ServerPortBox
        '
        Me.ServerPortBox.Location = New System.Drawing.Point(92, 57)
        Me.ServerPortBox.Name = "ServerPortBox"
        Me.ServerPortBox.Size = New System.Drawing.Size(89, 20)
        Me.ServerPortBox.TabIndex = 14
        Me.ServerPortBox.Text = "22"
        '
        'ServerPortBoxLabel
        '
        Me.ServerPortBoxLabel.AutoSize = True
        Me.ServerPortBoxLabel.Location = New System.Drawing.Point(1, 60)
        Me.ServerPortBoxLabel.Name = "ServerPortBoxLabel"
        Me.ServerPortBoxLabel.Size = New System.Drawing.Size(85, 13)
        Me.ServerPortBoxLabel.TabIndex = 13
        Me.ServerPortBoxLabel.Text = "Server SSH Port"
        '
        'ServerBusBox
        '
        Me.ServerBusBox.Location = New System.Drawing.Point(148, 112)
        Me.ServerBusBox.Name = "ServerBusBox"
        Me.ServerBusBox.Size = New System.Drawing.Size(89, 20)
        Me.ServerBusBox.TabIndex = 12
        Me.ServerBusBox.Text = "system"
        '
        'ServerBus
        '
        Me.ServerBus.AutoSize = True
        Me.ServerBus.Location = New System.Drawing.Point(2, 115)
        Me.ServerBus.Name = "ServerBus"
        Me.ServerBus.Size = New System.Drawing.Size(140, 13)
        Me.ServerBus.TabIndex = 11
        Me.ServerBus.Text = "Server Bus (Usually system):"
        '
        'ServerNumber
        '
        Me.ServerNumber.AutoSize = True
        Me.ServerNumber.Location = New System.Drawing.Point(1, 141)
        Me.ServerNumber.Name = "ServerNumber"
        Me.ServerNumber.Size = New System.Drawing.Size(133, 13)
        Me.ServerNumber.TabIndex = 10
        Me.ServerNumber.Text = "Server Number (Usually 1):"
        '
        'VserverNumber
        '
        Me.VserverNumber.Location = New System.Drawing.Point(140, 139)
        Me.VserverNumber.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.VserverNumber.Name = "VserverNumber"
        Me.VserverNumber.Size = New System.Drawing.Size(73, 20)
        Me.VserverNumber.TabIndex = 9
        Me.VserverNumber.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'UpdateServer
        '
        Me.UpdateServer.Location = New System.Drawing.Point(86, 170)
        Me.UpdateServer.Name = "UpdateServer"
        Me.UpdateServer.Size = New System.Drawing.Size(102, 23)
        Me.UpdateServer.TabIndex = 5
        Me.UpdateServer.Text = "Update Server"
        Me.UpdateServer.UseVisualStyleBackColor = True
        '
        'RemoveServer
        '
        Me.RemoveServer.Location = New System.Drawing.Point(194, 170)
        Me.RemoveServer.Name = "RemoveServer"
        Me.RemoveServer.Size = New System.Drawing.Size(105, 23)
        Me.RemoveServer.TabIndex = 6
        Me.RemoveServer.Text = "Remove Server"
        Me.RemoveServer.UseVisualStyleBackColor = True
        '
        'Disconnect
        '
        Me.Disconnect.Location = New System.Drawing.Point(123, 199)
        Me.Disconnect.Name = "Disconnect"
        Me.Disconnect.Size = New System.Drawing.Size(74, 23)
        Me.Disconnect.TabIndex = 8
        Me.Disconnect.Text = "Disconnect"
        Me.Disconnect.UseVisualStyleBackColor = True
        '
        'ConnectToServer
        '
        Me.ConnectToServer.Location = New System.Drawing.Point(5, 199)
        Me.ConnectToServer.Name = "ConnectToServer"
        Me.ConnectToServer.Size = New System.Drawing.Size(112, 23)
        Me.ConnectToServer.TabIndex = 7
        Me.ConnectToServer.Text = "Connect To Server"
        Me.ConnectToServer.UseVisualStyleBackColor = True
        '
        'AddServer
        '
        Me.AddServer.Location = New System.Drawing.Point(5, 170)
        Me.AddServer.Name = "AddServer"
        Me.AddServer.Size = New System.Drawing.Size(75, 23)
        Me.AddServer.TabIndex = 4
        Me.AddServer.Text = "Add Server"
        Me.AddServer.UseVisualStyleBackColor = True
        '
        'ServerAddressBox
        '
        Me.ServerAddressBox.Location = New System.Drawing.Point(89, 30)
        Me.ServerAddressBox.Name = "ServerAddressBox"
        Me.ServerAddressBox.Size = New System.Drawing.Size(89, 20)
        Me.ServerAddressBox.TabIndex = 2
        '
        'ServerAddress
        '
        Me.ServerAddress.AutoSize = True
        Me.ServerAddress.Location = New System.Drawing.Point(1, 33)
        Me.ServerAddress.Name = "ServerAddress"
        Me.ServerAddress.Size = New System.Drawing.Size(82, 13)
        Me.ServerAddress.TabIndex = 6
        Me.ServerAddress.Text = "Server Address:"
        '
        'ServerUsernameBox
        '
        Me.ServerUsernameBox.Location = New System.Drawing.Point(124, 86)
        Me.ServerUsernameBox.Name = "ServerUsernameBox"
        Me.ServerUsernameBox.Size = New System.Drawing.Size(89, 20)
        Me.ServerUsernameBox.TabIndex = 3
        '
        'ServerUsername
        '
        Me.ServerUsername.AutoSize = True
        Me.ServerUsername.Location = New System.Drawing.Point(1, 89)
        Me.ServerUsername.Name = "ServerUsername"
        Me.ServerUsername.Size = New System.Drawing.Size(117, 13)
        Me.ServerUsername.TabIndex = 2
        Me.ServerUsername.Text = "Server SSH Username:"
        '
        'ServerLabelBox
        '
        Me.ServerLabelBox.Location = New System.Drawing.Point(77, 4)
        Me.ServerLabelBox.Name = "ServerLabelBox"
        Me.ServerLabelBox.Size = New System.Drawing.Size(89, 20)
        Me.ServerLabelBox.TabIndex = 1
        '
        'ServerLabel
        '
        Me.ServerLabel.AutoSize = True
        Me.ServerLabel.Location = New System.Drawing.Point(1, 7)
        Me.ServerLabel.Name = "ServerLabel"
        Me.ServerLabel.Size = New System.Drawing.Size(70, 13)
        Me.ServerLabel.TabIndex = 0
        Me.ServerLabel.Text = "Server Label:"
        '
        'ViewEditPlayers
        '
        Me.ViewEditPlayers.Controls.Add(Me.ViewEditPlayersSplit)
        Me.ViewEditPlayers.Location = New System.Drawing.Point(4, 22)
        Me.ViewEditPlayers.Name = "ViewEditPlayers"
        Me.ViewEditPlayers.Padding = New System.Windows.Forms.Padding(3)
        Me.ViewEditPlayers.Size = New System.Drawing.Size(742, 524)
        Me.ViewEditPlayers.TabIndex = 2
        Me.ViewEditPlayers.Text = "View/Edit Players"
        Me.ViewEditPlayers.UseVisualStyleBackColor = True
        '
        'ViewEditPlayersSplit
        '
        Me.ViewEditPlayersSplit.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ViewEditPlayersSplit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ViewEditPlayersSplit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ViewEditPlayersSplit.Location = New System.Drawing.Point(3, 3)
        Me.ViewEditPlayersSplit.Name = "ViewEditPlayersSplit"
        '
        'ViewEditPlayersSplit.Panel1
        '
        Me.ViewEditPlayersSplit.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.ViewEditPlayersSplit.Panel1.Controls.Add(Me.PlayerListsPanel)
        Me.ViewEditPlayersSplit.Panel1.Controls.Add(Me.PlayerListLabelPanel)
        Me.ViewEditPlayersSplit.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewEditPlayersSplit.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        '
        'ViewEditPlayersSplit.Panel2
        '
        Me.ViewEditPlayersSplit.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.ViewEditPlayersSplit.Panel2.Controls.Add(Me.AddPlayerButton)
        Me.ViewEditPlayersSplit.Panel2.Controls.Add(Me.RemovePlayer)
        Me.ViewEditPlayersSplit.Panel2.Controls.Add(Me.EditPlayer)
        Me.ViewEditPlayersSplit.Panel2.Controls.Add(Me.EditPlayerEmailLabel)
        Me.ViewEditPlayersSplit.Panel2.Controls.Add(Me.EditPlayerEmailBox)
        Me.ViewEditPlayersSplit.Panel2.Controls.Add(Me.EditPlayerPasswordLabel)
        Me.ViewEditPlayersSplit.Panel2.Controls.Add(Me.EditPlayerPasswordBox)
        Me.ViewEditPlayersSplit.Panel2.Controls.Add(Me.EditPlayerNameLabel)
        Me.ViewEditPlayersSplit.Panel2.Controls.Add(Me.EditPlayerNameBox)
        Me.ViewEditPlayersSplit.Size = New System.Drawing.Size(736, 518)
        Me.ViewEditPlayersSplit.SplitterDistance = 246
        Me.ViewEditPlayersSplit.SplitterWidth = 3
        Me.ViewEditPlayersSplit.TabIndex = 1
        '
        'PlayerListsPanel
        '
        Me.PlayerListsPanel.Controls.Add(Me.PlayerList)
        Me.PlayerListsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PlayerListsPanel.Location = New System.Drawing.Point(0, 32)
        Me.PlayerListsPanel.Name = "PlayerListsPanel"
        Me.PlayerListsPanel.Size = New System.Drawing.Size(244, 484)
        Me.PlayerListsPanel.TabIndex = 2
        '
        'PlayerList
        '
        Me.PlayerList.BackColor = System.Drawing.SystemColors.Control
        Me.PlayerList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PlayerList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PlayerList.FormattingEnabled = True
        Me.PlayerList.Location = New System.Drawing.Point(0, 0)
        Me.PlayerList.Name = "PlayerList"
        Me.PlayerList.Size = New System.Drawing.Size(244, 484)
        Me.PlayerList.Sorted = True
        Me.PlayerList.TabIndex = 1
        '
        'PlayerListLabelPanel
        '
        Me.PlayerListLabelPanel.Controls.Add(Me.PlayerListLabel)
        Me.PlayerListLabelPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.PlayerListLabelPanel.Location = New System.Drawing.Point(0, 0)
        Me.PlayerListLabelPanel.Name = "PlayerListLabelPanel"
        Me.PlayerListLabelPanel.Size = New System.Drawing.Size(244, 32)
        Me.PlayerListLabelPanel.TabIndex = 1
        '
        'PlayerListLabel
        '
        Me.PlayerListLabel.BackColor = System.Drawing.SystemColors.Window
        Me.PlayerListLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PlayerListLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayerListLabel.Location = New System.Drawing.Point(0, 0)
        Me.PlayerListLabel.Name = "PlayerListLabel"
        Me.PlayerListLabel.Size = New System.Drawing.Size(244, 32)
        Me.PlayerListLabel.TabIndex = 0
        Me.PlayerListLabel.Text = "Player List"
        '
        'AddPlayerButton
        '
        Me.AddPlayerButton.Location = New System.Drawing.Point(5, 109)
        Me.AddPlayerButton.Name = "AddPlayerButton"
        Me.AddPlayerButton.Size = New System.Drawing.Size(88, 23)
        Me.AddPlayerButton.TabIndex = 16
        Me.AddPlayerButton.Text = "Add Player"
        Me.AddPlayerButton.UseVisualStyleBackColor = True
        '
        'RemovePlayer
        '
        Me.RemovePlayer.Location = New System.Drawing.Point(99, 80)
        Me.RemovePlayer.Name = "RemovePlayer"
        Me.RemovePlayer.Size = New System.Drawing.Size(100, 23)
        Me.RemovePlayer.TabIndex = 14
        Me.RemovePlayer.Text = "Remove Player"
        Me.RemovePlayer.UseVisualStyleBackColor = True
        '
        'EditPlayer
        '
        Me.EditPlayer.Location = New System.Drawing.Point(5, 80)
        Me.EditPlayer.Name = "EditPlayer"
        Me.EditPlayer.Size = New System.Drawing.Size(88, 23)
        Me.EditPlayer.TabIndex = 13
        Me.EditPlayer.Text = "Edit Player"
        Me.EditPlayer.UseVisualStyleBackColor = True
        '
        'EditPlayerEmailLabel
        '
        Me.EditPlayerEmailLabel.AutoSize = True
        Me.EditPlayerEmailLabel.Location = New System.Drawing.Point(5, 57)
        Me.EditPlayerEmailLabel.Name = "EditPlayerEmailLabel"
        Me.EditPlayerEmailLabel.Size = New System.Drawing.Size(67, 13)
        Me.EditPlayerEmailLabel.TabIndex = 12
        Me.EditPlayerEmailLabel.Text = "Player Email:"
        '
        'EditPlayerEmailBox
        '
        Me.EditPlayerEmailBox.Location = New System.Drawing.Point(78, 54)
        Me.EditPlayerEmailBox.Name = "EditPlayerEmailBox"
        Me.EditPlayerEmailBox.Size = New System.Drawing.Size(100, 20)
        Me.EditPlayerEmailBox.TabIndex = 11
        '
        'EditPlayerPasswordLabel
        '
        Me.EditPlayerPasswordLabel.AutoSize = True
        Me.EditPlayerPasswordLabel.Location = New System.Drawing.Point(5, 31)
        Me.EditPlayerPasswordLabel.Name = "EditPlayerPasswordLabel"
        Me.EditPlayerPasswordLabel.Size = New System.Drawing.Size(88, 13)
        Me.EditPlayerPasswordLabel.TabIndex = 10
        Me.EditPlayerPasswordLabel.Text = "Player Password:"
        '
        'EditPlayerPasswordBox
        '
        Me.EditPlayerPasswordBox.Location = New System.Drawing.Point(99, 28)
        Me.EditPlayerPasswordBox.Name = "EditPlayerPasswordBox"
        Me.EditPlayerPasswordBox.Size = New System.Drawing.Size(100, 20)
        Me.EditPlayerPasswordBox.TabIndex = 9
        '
        'EditPlayerNameLabel
        '
        Me.EditPlayerNameLabel.AutoSize = True
        Me.EditPlayerNameLabel.Location = New System.Drawing.Point(5, 5)
        Me.EditPlayerNameLabel.Name = "EditPlayerNameLabel"
        Me.EditPlayerNameLabel.Size = New System.Drawing.Size(70, 13)
        Me.EditPlayerNameLabel.TabIndex = 8
        Me.EditPlayerNameLabel.Text = "Player Name:"
        '
        'EditPlayerNameBox
        '
        Me.EditPlayerNameBox.Location = New System.Drawing.Point(81, 2)
        Me.EditPlayerNameBox.Name = "EditPlayerNameBox"
        Me.EditPlayerNameBox.Size = New System.Drawing.Size(100, 20)
        Me.EditPlayerNameBox.TabIndex = 7
        '
        'MurmurAdminConsole
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Menu
        Me.ClientSize = New System.Drawing.Size(750, 550)
        Me.Controls.Add(Me.Tabs)
        Me.Name = "MurmurAdminConsole"
        Me.Text = "Murmur Admin Console"
        Me.Tabs.ResumeLayout(False)
        Me.ServerDetails.ResumeLayout(False)
        Me.ServerDetailsSplit.Panel1.ResumeLayout(False)
        Me.ServerDetailsSplit.Panel2.ResumeLayout(False)
        Me.ServerDetailsSplit.Panel2.PerformLayout()
        Me.ServerDetailsSplit.ResumeLayout(False)
        Me.ServerListHolder.ResumeLayout(False)
        Me.ServerListLabelHolder.ResumeLayout(False)
        Me.ViewEditPlayers.ResumeLayout(False)
        Me.ViewEditPlayersSplit.Panel1.ResumeLayout(False)
        Me.ViewEditPlayersSplit.Panel2.ResumeLayout(False)
        Me.ViewEditPlayersSplit.Panel2.PerformLayout()
        Me.ViewEditPlayersSplit.ResumeLayout(False)
        Me.PlayerListsPanel.ResumeLayout(False)
        Me.PlayerListLabelPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Tabs As System.Windows.Forms.TabControl
    Friend WithEvents ViewEditPlayers As System.Windows.Forms.TabPage
    Friend WithEvents ServerDetails As System.Windows.Forms.TabPage
    Friend WithEvents ServerDetailsSplit As System.Windows.Forms.SplitContainer
    Friend WithEvents ServerListHolder As System.Windows.Forms.Panel
    Friend WithEvents ServerListLabelHolder As System.Windows.Forms.Panel
    Friend WithEvents ServerListLabel As System.Windows.Forms.Label
    Friend WithEvents ServerList As System.Windows.Forms.ListBox
    Friend WithEvents ServerLabelBox As System.Windows.Forms.TextBox
    Friend WithEvents ServerLabel As System.Windows.Forms.Label
    Friend WithEvents ServerUsername As System.Windows.Forms.Label
    Friend WithEvents ServerUsernameBox As System.Windows.Forms.TextBox
    Friend WithEvents ServerAddressBox As System.Windows.Forms.TextBox
    Friend WithEvents ServerAddress As System.Windows.Forms.Label
    Friend WithEvents AddServer As System.Windows.Forms.Button
    Friend WithEvents ConnectToServer As System.Windows.Forms.Button
    Friend WithEvents Disconnect As System.Windows.Forms.Button
    Friend WithEvents RemoveServer As System.Windows.Forms.Button
    Friend WithEvents ViewEditPlayersSplit As System.Windows.Forms.SplitContainer
    Friend WithEvents PlayerListsPanel As System.Windows.Forms.Panel
    Friend WithEvents PlayerListLabelPanel As System.Windows.Forms.Panel
    Friend WithEvents PlayerListLabel As System.Windows.Forms.Label
    Friend WithEvents PlayerList As System.Windows.Forms.ListBox
    Friend WithEvents RemovePlayer As System.Windows.Forms.Button
    Friend WithEvents EditPlayer As System.Windows.Forms.Button
    Friend WithEvents EditPlayerEmailLabel As System.Windows.Forms.Label
    Friend WithEvents EditPlayerEmailBox As System.Windows.Forms.TextBox
    Friend WithEvents EditPlayerPasswordLabel As System.Windows.Forms.Label
    Friend WithEvents EditPlayerPasswordBox As System.Windows.Forms.TextBox
    Friend WithEvents EditPlayerNameLabel As System.Windows.Forms.Label
    Friend WithEvents EditPlayerNameBox As System.Windows.Forms.TextBox
    Friend WithEvents UpdateServer As System.Windows.Forms.Button
    Friend WithEvents AddPlayerButton As System.Windows.Forms.Button
    Friend WithEvents ServerNumber As System.Windows.Forms.Label
    Friend WithEvents VserverNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents ServerBusBox As System.Windows.Forms.TextBox
    Friend WithEvents ServerBus As System.Windows.Forms.Label
    Friend WithEvents ServerPortBoxLabel As System.Windows.Forms.Label
    Friend WithEvents ServerPortBox As System.Windows.Forms.TextBox

End Class
