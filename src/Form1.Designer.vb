Partial Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSchemaPath As System.Windows.Forms.Button
    Friend WithEvents btnXMLFile As System.Windows.Forms.Button
    Friend WithEvents txtSchemaPath As System.Windows.Forms.TextBox
    Friend WithEvents txtXMLPath As System.Windows.Forms.TextBox
    Friend WithEvents lblValRes As System.Windows.Forms.Label
    Friend WithEvents txtValidationResult As System.Windows.Forms.RichTextBox
    Friend WithEvents btnValidate As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents BrowseSchema As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BrowseXML As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtSchemaNameSpace As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtSchemaPath = New System.Windows.Forms.TextBox
        Me.txtXMLPath = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnValidate = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnSchemaPath = New System.Windows.Forms.Button
        Me.btnXMLFile = New System.Windows.Forms.Button
        Me.lblValRes = New System.Windows.Forms.Label
        Me.txtValidationResult = New System.Windows.Forms.RichTextBox
        Me.BrowseSchema = New System.Windows.Forms.OpenFileDialog
        Me.BrowseXML = New System.Windows.Forms.OpenFileDialog
        Me.txtSchemaNameSpace = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtSchemaPath
        '
        Me.txtSchemaPath.Location = New System.Drawing.Point(144, 24)
        Me.txtSchemaPath.Name = "txtSchemaPath"
        Me.txtSchemaPath.Size = New System.Drawing.Size(168, 20)
        Me.txtSchemaPath.TabIndex = 0
        Me.txtSchemaPath.Text = ""
        '
        'txtXMLPath
        '
        Me.txtXMLPath.Location = New System.Drawing.Point(144, 56)
        Me.txtXMLPath.Name = "txtXMLPath"
        Me.txtXMLPath.Size = New System.Drawing.Size(168, 20)
        Me.txtXMLPath.TabIndex = 1
        Me.txtXMLPath.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Schema File Location"
        '
        'btnValidate
        '
        Me.btnValidate.Location = New System.Drawing.Point(16, 120)
        Me.btnValidate.Name = "btnValidate"
        Me.btnValidate.TabIndex = 3
        Me.btnValidate.Text = "Validate"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 23)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "XML File Location"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(144, 120)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.TabIndex = 6
        Me.btnClear.Text = "Reset"
        '
        'btnSchemaPath
        '
        Me.btnSchemaPath.Location = New System.Drawing.Point(320, 24)
        Me.btnSchemaPath.Name = "btnSchemaPath"
        Me.btnSchemaPath.TabIndex = 8
        Me.btnSchemaPath.Text = "Browse.."
        '
        'btnXMLFile
        '
        Me.btnXMLFile.Location = New System.Drawing.Point(320, 56)
        Me.btnXMLFile.Name = "btnXMLFile"
        Me.btnXMLFile.TabIndex = 9
        Me.btnXMLFile.Text = "Browse.."
        '
        'lblValRes
        '
        Me.lblValRes.Location = New System.Drawing.Point(16, 152)
        Me.lblValRes.Name = "lblValRes"
        Me.lblValRes.Size = New System.Drawing.Size(368, 23)
        Me.lblValRes.TabIndex = 10
        Me.lblValRes.Text = "Validation Result"
        '
        'txtValidationResult
        '
        Me.txtValidationResult.Location = New System.Drawing.Point(16, 184)
        Me.txtValidationResult.Name = "txtValidationResult"
        Me.txtValidationResult.ReadOnly = True
        Me.txtValidationResult.Size = New System.Drawing.Size(400, 184)
        Me.txtValidationResult.TabIndex = 11
        Me.txtValidationResult.Text = ""
        '
        'txtSchemaNameSpace
        '
        Me.txtSchemaNameSpace.Location = New System.Drawing.Point(144, 80)
        Me.txtSchemaNameSpace.Name = "txtSchemaNameSpace"
        Me.txtSchemaNameSpace.ReadOnly = True
        Me.txtSchemaNameSpace.Size = New System.Drawing.Size(168, 20)
        Me.txtSchemaNameSpace.TabIndex = 12
        Me.txtSchemaNameSpace.Text = "http://hazmat.dot.gov/enforce/spills/spills.htm"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 23)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Schema Namespace"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(440, 398)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSchemaNameSpace)
        Me.Controls.Add(Me.txtValidationResult)
        Me.Controls.Add(Me.lblValRes)
        Me.Controls.Add(Me.btnXMLFile)
        Me.Controls.Add(Me.btnSchemaPath)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnValidate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtXMLPath)
        Me.Controls.Add(Me.txtSchemaPath)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "Incident XML Validator - Department of Transportation"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
