<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Dim birthDateLabel As System.Windows.Forms.Label
        Dim birthLocationLabel As System.Windows.Forms.Label
        Dim deathDateLabel As System.Windows.Forms.Label
        Dim deathLocationLabel As System.Windows.Forms.Label
        Dim firstNameLabel As System.Windows.Forms.Label
        Dim idLabel As System.Windows.Forms.Label
        Dim lastNameLabel As System.Windows.Forms.Label
        Dim middleNameLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.bindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.addNew = New System.Windows.Forms.Button()
        Me.bindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.bindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.updatePerson = New System.Windows.Forms.Button()
        Me.bindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.bindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.birthDateDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.personBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.birthLocationTextBox = New System.Windows.Forms.TextBox()
        Me.bindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.statusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.bindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.bindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.bindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.bindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.bindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.bindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.label2 = New System.Windows.Forms.Label()
        Me.firstNameSearch = New System.Windows.Forms.TextBox()
        Me.lastNameSearch = New System.Windows.Forms.TextBox()
        Me.search = New System.Windows.Forms.Button()
        Me.deathDateDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.deathLocationTextBox = New System.Windows.Forms.TextBox()
        Me.firstNameTextBox = New System.Windows.Forms.TextBox()
        Me.personId = New System.Windows.Forms.Label()
        Me.lastNameTextBox = New System.Windows.Forms.TextBox()
        Me.middleNameTextBox = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.splitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.personBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        birthDateLabel = New System.Windows.Forms.Label()
        birthLocationLabel = New System.Windows.Forms.Label()
        deathDateLabel = New System.Windows.Forms.Label()
        deathLocationLabel = New System.Windows.Forms.Label()
        firstNameLabel = New System.Windows.Forms.Label()
        idLabel = New System.Windows.Forms.Label()
        lastNameLabel = New System.Windows.Forms.Label()
        middleNameLabel = New System.Windows.Forms.Label()
        CType(Me.personBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.statusStrip1.SuspendLayout()
        Me.splitContainer1.Panel1.SuspendLayout()
        Me.splitContainer1.Panel2.SuspendLayout()
        Me.splitContainer1.SuspendLayout()
        CType(Me.personBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.personBindingNavigator.SuspendLayout()
        Me.SuspendLayout()
        '
        'birthDateLabel
        '
        birthDateLabel.AutoSize = True
        birthDateLabel.Location = New System.Drawing.Point(11, 72)
        birthDateLabel.Name = "birthDateLabel"
        birthDateLabel.Size = New System.Drawing.Size(53, 13)
        birthDateLabel.TabIndex = 24
        birthDateLabel.Text = "Birth Date:"
        '
        'birthLocationLabel
        '
        birthLocationLabel.AutoSize = True
        birthLocationLabel.Location = New System.Drawing.Point(197, 72)
        birthLocationLabel.Name = "birthLocationLabel"
        birthLocationLabel.Size = New System.Drawing.Size(71, 13)
        birthLocationLabel.TabIndex = 26
        birthLocationLabel.Text = "Birth Location:"
        '
        'deathDateLabel
        '
        deathDateLabel.AutoSize = True
        deathDateLabel.Location = New System.Drawing.Point(11, 105)
        deathDateLabel.Name = "deathDateLabel"
        deathDateLabel.Size = New System.Drawing.Size(61, 13)
        deathDateLabel.TabIndex = 28
        deathDateLabel.Text = "Death Date:"
        '
        'deathLocationLabel
        '
        deathLocationLabel.AutoSize = True
        deathLocationLabel.Location = New System.Drawing.Point(188, 105)
        deathLocationLabel.Name = "deathLocationLabel"
        deathLocationLabel.Size = New System.Drawing.Size(79, 13)
        deathLocationLabel.TabIndex = 30
        deathLocationLabel.Text = "Death Location:"
        '
        'firstNameLabel
        '
        firstNameLabel.AutoSize = True
        firstNameLabel.Location = New System.Drawing.Point(11, 41)
        firstNameLabel.Name = "firstNameLabel"
        firstNameLabel.Size = New System.Drawing.Size(56, 13)
        firstNameLabel.TabIndex = 32
        firstNameLabel.Text = "First Name:"
        '
        'idLabel
        '
        idLabel.AutoSize = True
        idLabel.Location = New System.Drawing.Point(11, 136)
        idLabel.Name = "idLabel"
        idLabel.Size = New System.Drawing.Size(17, 13)
        idLabel.TabIndex = 34
        idLabel.Text = "ID:"
        '
        'lastNameLabel
        '
        lastNameLabel.AutoSize = True
        lastNameLabel.Location = New System.Drawing.Point(303, 41)
        lastNameLabel.Name = "lastNameLabel"
        lastNameLabel.Size = New System.Drawing.Size(57, 13)
        lastNameLabel.TabIndex = 36
        lastNameLabel.Text = "Last Name:"
        '
        'middleNameLabel
        '
        middleNameLabel.AutoSize = True
        middleNameLabel.Location = New System.Drawing.Point(150, 41)
        middleNameLabel.Name = "middleNameLabel"
        middleNameLabel.Size = New System.Drawing.Size(68, 13)
        middleNameLabel.TabIndex = 38
        middleNameLabel.Text = "Middle Name:"
        '
        'bindingNavigatorDeleteItem
        '
        Me.bindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bindingNavigatorDeleteItem.Image = CType(resources.GetObject("bindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.bindingNavigatorDeleteItem.Name = "bindingNavigatorDeleteItem"
        Me.bindingNavigatorDeleteItem.Text = "Delete"
        '
        'addNew
        '
        Me.addNew.Location = New System.Drawing.Point(293, 136)
        Me.addNew.Name = "addNew"
        Me.addNew.Size = New System.Drawing.Size(82, 25)
        Me.addNew.TabIndex = 41
        Me.addNew.Text = "Add New"
        '
        'bindingNavigatorMovePreviousItem
        '
        Me.bindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("bindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.bindingNavigatorMovePreviousItem.Name = "bindingNavigatorMovePreviousItem"
        Me.bindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'bindingNavigatorMoveFirstItem
        '
        Me.bindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("bindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.bindingNavigatorMoveFirstItem.Name = "bindingNavigatorMoveFirstItem"
        Me.bindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'updatePerson
        '
        Me.updatePerson.Location = New System.Drawing.Point(395, 136)
        Me.updatePerson.Name = "update"
        Me.updatePerson.Size = New System.Drawing.Size(82, 25)
        Me.updatePerson.TabIndex = 40
        Me.updatePerson.Text = "Update"
        '
        'bindingNavigatorCountItem
        '
        Me.bindingNavigatorCountItem.Name = "bindingNavigatorCountItem"
        Me.bindingNavigatorCountItem.Text = "of {0}"
        Me.bindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'bindingNavigatorAddNewItem
        '
        Me.bindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bindingNavigatorAddNewItem.Image = CType(resources.GetObject("bindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.bindingNavigatorAddNewItem.Name = "bindingNavigatorAddNewItem"
        Me.bindingNavigatorAddNewItem.Text = "Add new"
        '
        'birthDateDateTimePicker
        '
        Me.birthDateDateTimePicker.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.personBindingSource, "BirthDate", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Date.Today))
        Me.birthDateDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.birthDateDateTimePicker.Location = New System.Drawing.Point(78, 68)
        Me.birthDateDateTimePicker.Name = "birthDateDateTimePicker"
        Me.birthDateDateTimePicker.Size = New System.Drawing.Size(95, 20)
        Me.birthDateDateTimePicker.TabIndex = 25
        '
        'personBindingSource
        '
        Me.personBindingSource.DataSource = GetType(FamilyHistoryClient.localhost.Person)
        '
        'birthLocationTextBox
        '
        Me.birthLocationTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.personBindingSource, "BirthLocation", True))
        Me.birthLocationTextBox.Location = New System.Drawing.Point(274, 69)
        Me.birthLocationTextBox.Name = "birthLocationTextBox"
        Me.birthLocationTextBox.Size = New System.Drawing.Size(203, 20)
        Me.birthLocationTextBox.TabIndex = 27
        '
        'bindingNavigatorSeparator
        '
        Me.bindingNavigatorSeparator.Name = "bindingNavigatorSeparator"
        '
        'statusStrip1
        '
        Me.statusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.status})
        Me.statusStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Table
        Me.statusStrip1.Location = New System.Drawing.Point(0, 237)
        Me.statusStrip1.Name = "statusStrip1"
        Me.statusStrip1.Size = New System.Drawing.Size(487, 23)
        Me.statusStrip1.TabIndex = 26
        Me.statusStrip1.Text = "statusStrip1"
        '
        'status
        '
        Me.status.Name = "status"
        Me.status.Text = "Idle"
        '
        'bindingNavigatorSaveItem
        '
        Me.bindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bindingNavigatorSaveItem.Enabled = False
        Me.bindingNavigatorSaveItem.Image = CType(resources.GetObject("bindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.bindingNavigatorSaveItem.Name = "bindingNavigatorSaveItem"
        Me.bindingNavigatorSaveItem.Text = "Save Data"
        '
        'bindingNavigatorSeparator1
        '
        Me.bindingNavigatorSeparator1.Name = "bindingNavigatorSeparator1"
        '
        'bindingNavigatorPositionItem
        '
        Me.bindingNavigatorPositionItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.bindingNavigatorPositionItem.Name = "bindingNavigatorPositionItem"
        Me.bindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 25)
        Me.bindingNavigatorPositionItem.Text = "0"
        Me.bindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'bindingNavigatorMoveNextItem
        '
        Me.bindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bindingNavigatorMoveNextItem.Image = CType(resources.GetObject("bindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.bindingNavigatorMoveNextItem.Name = "bindingNavigatorMoveNextItem"
        Me.bindingNavigatorMoveNextItem.Text = "Move next"
        '
        'bindingNavigatorSeparator2
        '
        Me.bindingNavigatorSeparator2.Name = "bindingNavigatorSeparator2"
        '
        'bindingNavigatorMoveLastItem
        '
        Me.bindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bindingNavigatorMoveLastItem.Image = CType(resources.GetObject("bindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.bindingNavigatorMoveLastItem.Name = "bindingNavigatorMoveLastItem"
        Me.bindingNavigatorMoveLastItem.Text = "Move last"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(160, 16)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(57, 13)
        Me.label2.TabIndex = 20
        Me.label2.Text = "Last Name:"
        '
        'firstNameSearch
        '
        Me.firstNameSearch.Location = New System.Drawing.Point(73, 12)
        Me.firstNameSearch.Name = "firstNameSearch"
        Me.firstNameSearch.Size = New System.Drawing.Size(64, 20)
        Me.firstNameSearch.TabIndex = 17
        '
        'lastNameSearch
        '
        Me.lastNameSearch.Location = New System.Drawing.Point(223, 12)
        Me.lastNameSearch.Name = "lastNameSearch"
        Me.lastNameSearch.Size = New System.Drawing.Size(128, 20)
        Me.lastNameSearch.TabIndex = 18
        '
        'search
        '
        Me.search.Location = New System.Drawing.Point(395, 11)
        Me.search.Name = "search"
        Me.search.Size = New System.Drawing.Size(82, 23)
        Me.search.TabIndex = 21
        Me.search.Text = "Search"
        '
        'deathDateDateTimePicker
        '
        Me.deathDateDateTimePicker.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.personBindingSource, "DeathDate", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Date.Today))
        Me.deathDateDateTimePicker.Checked = False
        Me.deathDateDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.deathDateDateTimePicker.Location = New System.Drawing.Point(78, 101)
        Me.deathDateDateTimePicker.Name = "deathDateDateTimePicker"
        Me.deathDateDateTimePicker.ShowCheckBox = True
        Me.deathDateDateTimePicker.Size = New System.Drawing.Size(95, 20)
        Me.deathDateDateTimePicker.TabIndex = 29
        '
        'deathLocationTextBox
        '
        Me.deathLocationTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.personBindingSource, "DeathLocation", True))
        Me.deathLocationTextBox.Location = New System.Drawing.Point(274, 102)
        Me.deathLocationTextBox.Name = "deathLocationTextBox"
        Me.deathLocationTextBox.Size = New System.Drawing.Size(203, 20)
        Me.deathLocationTextBox.TabIndex = 31
        '
        'firstNameTextBox
        '
        Me.firstNameTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.personBindingSource, "FirstName", True))
        Me.firstNameTextBox.Location = New System.Drawing.Point(73, 38)
        Me.firstNameTextBox.Name = "firstNameTextBox"
        Me.firstNameTextBox.Size = New System.Drawing.Size(64, 20)
        Me.firstNameTextBox.TabIndex = 33
        '
        'personId
        '
        Me.personId.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.personId.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.personBindingSource, "ID", True))
        Me.personId.Location = New System.Drawing.Point(34, 136)
        Me.personId.Name = "personId"
        Me.personId.Size = New System.Drawing.Size(50, 23)
        Me.personId.TabIndex = 35
        '
        'lastNameTextBox
        '
        Me.lastNameTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.personBindingSource, "LastName", True))
        Me.lastNameTextBox.Location = New System.Drawing.Point(366, 38)
        Me.lastNameTextBox.Name = "lastNameTextBox"
        Me.lastNameTextBox.Size = New System.Drawing.Size(111, 20)
        Me.lastNameTextBox.TabIndex = 37
        '
        'middleNameTextBox
        '
        Me.middleNameTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.personBindingSource, "MiddleName", True))
        Me.middleNameTextBox.Location = New System.Drawing.Point(224, 38)
        Me.middleNameTextBox.Name = "middleNameTextBox"
        Me.middleNameTextBox.Size = New System.Drawing.Size(64, 20)
        Me.middleNameTextBox.TabIndex = 39
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(11, 16)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(56, 13)
        Me.label1.TabIndex = 19
        Me.label1.Text = "First Name:"
        '
        'splitContainer1
        '
        Me.splitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.splitContainer1.Name = "splitContainer1"
        Me.splitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitContainer1.Panel1
        '
        Me.splitContainer1.Panel1.Controls.Add(Me.search)
        Me.splitContainer1.Panel1.Controls.Add(Me.firstNameSearch)
        Me.splitContainer1.Panel1.Controls.Add(Me.label2)
        Me.splitContainer1.Panel1.Controls.Add(Me.lastNameSearch)
        Me.splitContainer1.Panel1.Controls.Add(Me.label1)
        '
        'splitContainer1.Panel2
        '
        Me.splitContainer1.Panel2.Controls.Add(Me.addNew)
        Me.splitContainer1.Panel2.Controls.Add(Me.updatePerson)
        Me.splitContainer1.Panel2.Controls.Add(birthDateLabel)
        Me.splitContainer1.Panel2.Controls.Add(Me.birthDateDateTimePicker)
        Me.splitContainer1.Panel2.Controls.Add(birthLocationLabel)
        Me.splitContainer1.Panel2.Controls.Add(Me.birthLocationTextBox)
        Me.splitContainer1.Panel2.Controls.Add(deathDateLabel)
        Me.splitContainer1.Panel2.Controls.Add(Me.deathDateDateTimePicker)
        Me.splitContainer1.Panel2.Controls.Add(deathLocationLabel)
        Me.splitContainer1.Panel2.Controls.Add(Me.deathLocationTextBox)
        Me.splitContainer1.Panel2.Controls.Add(firstNameLabel)
        Me.splitContainer1.Panel2.Controls.Add(Me.firstNameTextBox)
        Me.splitContainer1.Panel2.Controls.Add(idLabel)
        Me.splitContainer1.Panel2.Controls.Add(Me.personId)
        Me.splitContainer1.Panel2.Controls.Add(lastNameLabel)
        Me.splitContainer1.Panel2.Controls.Add(Me.lastNameTextBox)
        Me.splitContainer1.Panel2.Controls.Add(middleNameLabel)
        Me.splitContainer1.Panel2.Controls.Add(Me.middleNameTextBox)
        Me.splitContainer1.Panel2.Controls.Add(Me.personBindingNavigator)
        Me.splitContainer1.Size = New System.Drawing.Size(487, 260)
        Me.splitContainer1.SplitterDistance = 59
        Me.splitContainer1.TabIndex = 25
        Me.splitContainer1.Text = "splitContainer1"
        '
        'personBindingNavigator
        '
        Me.personBindingNavigator.AddNewItem = Me.bindingNavigatorAddNewItem
        Me.personBindingNavigator.BindingSource = Me.personBindingSource
        Me.personBindingNavigator.CountItem = Me.bindingNavigatorCountItem
        Me.personBindingNavigator.CountItemFormat = "of {0}"
        Me.personBindingNavigator.DeleteItem = Me.bindingNavigatorDeleteItem
        Me.personBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bindingNavigatorMoveFirstItem, Me.bindingNavigatorMovePreviousItem, Me.bindingNavigatorSeparator, Me.bindingNavigatorPositionItem, Me.bindingNavigatorCountItem, Me.bindingNavigatorSeparator1, Me.bindingNavigatorMoveNextItem, Me.bindingNavigatorMoveLastItem, Me.bindingNavigatorSeparator2, Me.bindingNavigatorAddNewItem, Me.bindingNavigatorDeleteItem, Me.bindingNavigatorSaveItem})
        Me.personBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.personBindingNavigator.MoveFirstItem = Me.bindingNavigatorMoveFirstItem
        Me.personBindingNavigator.MoveLastItem = Me.bindingNavigatorMoveLastItem
        Me.personBindingNavigator.MoveNextItem = Me.bindingNavigatorMoveNextItem
        Me.personBindingNavigator.MovePreviousItem = Me.bindingNavigatorMovePreviousItem
        Me.personBindingNavigator.Name = "personBindingNavigator"
        Me.personBindingNavigator.PositionItem = Me.bindingNavigatorPositionItem
        Me.personBindingNavigator.Size = New System.Drawing.Size(487, 25)
        Me.personBindingNavigator.TabIndex = 23
        Me.personBindingNavigator.Text = "bindingNavigator1"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(487, 260)
        Me.Controls.Add(Me.statusStrip1)
        Me.Controls.Add(Me.splitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Family History"
        CType(Me.personBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.statusStrip1.ResumeLayout(False)
        Me.splitContainer1.Panel1.ResumeLayout(False)
        Me.splitContainer1.Panel1.PerformLayout()
        Me.splitContainer1.Panel2.ResumeLayout(False)
        Me.splitContainer1.Panel2.PerformLayout()
        Me.splitContainer1.ResumeLayout(False)
        CType(Me.personBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.personBindingNavigator.ResumeLayout(False)
        Me.personBindingNavigator.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents addNew As System.Windows.Forms.Button
    Friend WithEvents bindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents updatePerson As System.Windows.Forms.Button
    Friend WithEvents bindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents birthDateDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents personBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents birthLocationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents bindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents statusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents status As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents bindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents bindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents firstNameSearch As System.Windows.Forms.TextBox
    Friend WithEvents lastNameSearch As System.Windows.Forms.TextBox
    Friend WithEvents search As System.Windows.Forms.Button
    Friend WithEvents deathDateDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents deathLocationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents firstNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents personId As System.Windows.Forms.Label
    Friend WithEvents lastNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents middleNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents splitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents personBindingNavigator As System.Windows.Forms.BindingNavigator

End Class
