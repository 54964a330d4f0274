''' <summary>
''' Lets a user pick an XML file and a schema, validate one against the other, and see either a pass
''' message or a numbered list of the problems found. The validate button passes the paths and
''' namespace to ValidateXML, which clears the shared error fields and reads the whole file while
''' ValidationHandler appends each reported problem. The button handler reads _errorMessage only
''' after ValidateXML returns, so an empty field means a pass.
''' </summary>
Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private _errorMessage As String
    ''' <summary>
    ''' Sets the number shown before each message, so a run's messages are numbered from (1).
    ''' </summary>
    Private _errorNumber As Integer = 0

    Private Sub btnSchemaPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchemaPath.Click
        If BrowseSchema.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtSchemaPath.Text = BrowseSchema.FileName
        End If
    End Sub

    Private Sub btnXMLFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXMLFile.Click
        If BrowseXML.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtXMLPath.Text = BrowseXML.FileName
        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        txtXMLPath.Text = ""
        txtSchemaPath.Text = ""
        txtValidationResult.Text = ""
    End Sub

    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        Try
            Me.ValidateXML(txtSchemaPath.Text, txtXMLPath.Text, txtSchemaNameSpace.Text)
        Catch Ex As Exception
            ' A path or file that ValidateXML cannot read is shown here, not left to close the program.
            txtValidationResult.Text = Ex.Message
            Return
        End Try

        ' After an exception, the Return above skips this check, so the exception message stays on
        ' screen instead.
        If _errorMessage = "" Then
            txtValidationResult.Text = "XML passed the schema validation."
        Else
            txtValidationResult.Text = _errorMessage
        End If
    End Sub

    Public Sub ValidateXML(ByVal schemaPath As String, _
        ByVal dataPath As String, ByVal schemaNameSpace As String)

        Dim objXmlTextReader As New Xml.XmlTextReader(dataPath)
        Dim objXmlValidatingReader As New Xml.XmlValidatingReader(objXmlTextReader)

        ' Reset before reading so messages from an earlier click do not carry over into this run.
        _errorMessage = ""
        _errorNumber = 0
        Try
            objXmlValidatingReader.Schemas.Add(schemaNameSpace, schemaPath)
            objXmlValidatingReader.ValidationType = Xml.ValidationType.Schema
            AddHandler objXmlValidatingReader.ValidationEventHandler, AddressOf ValidationHandler
            ' Reading every node to the end is what drives validation, and ValidationHandler is
            ' called during these reads.
            While objXmlValidatingReader.Read
                ' do nothing
            End While
        Catch Ex As Exception
            ' error in program
            Throw Ex
        Finally
            If Not IsNothing(objXmlTextReader) Then objXmlTextReader.Close()
            If Not IsNothing(objXmlValidatingReader) Then objXmlValidatingReader.Close()
        End Try
    End Sub

    Public Sub ValidationHandler(ByVal sender As Object, ByVal args As System.Xml.Schema.ValidationEventArgs)
        _errorNumber += 1
        ' After two events the text is "(1) first", a line break, then "(2) second".
        If _errorMessage <> "" Then _errorMessage += vbCrLf
        _errorMessage = _errorMessage & "(" & _errorNumber & ") " & args.Message
    End Sub

End Class
