''' <summary>
''' Drives Form1 through its own controls in xUnit tests. Save writes each schema or incident
''' document to a fresh temp file and returns its path, and Incident builds an instance in the
''' schema's target namespace. Answer arms a timer before a blocking call, such as a modal dialog or
''' the entry point, so its callback runs inside the loop that call starts; Choose relies on that
''' order. Each test sets paths, clicks buttons and checks the result box.
''' </summary>
Public Class Form1Tests
    Private Const Spills As String = "http://hazmat.dot.gov/enforce/spills/spills.htm"
    ''' <summary>
    ''' Being an instance field, the schema is written to a new temp file for each test; it types
    ''' ReportNumber as int and Quantity as decimal.
    ''' </summary>
    Private ReadOnly Schema As String = Save("<xs:schema xmlns:xs='http://www.w3.org/2001/XMLSchema' targetNamespace='" & Spills &
        "' elementFormDefault='qualified'><xs:element name='Incident'><xs:complexType><xs:sequence>" &
        "<xs:element name='ReportNumber' type='xs:int'/><xs:element name='Quantity' type='xs:decimal'/>" &
        "</xs:sequence></xs:complexType></xs:element></xs:schema>")

    Private Shared Function Save(text As String) As String
        Dim path = IO.Path.GetTempFileName()
        IO.File.WriteAllText(path, text)
        Return path
    End Function

    Private Shared Function Incident(reportNumber As String, quantity As String) As String
        ' Values go in unescaped, so "x" and "y" produce a document that breaks both typed
        ' elements, giving exactly two errors.
        Return Save("<Incident xmlns='" & Spills & "'><ReportNumber>" & reportNumber & "</ReportNumber><Quantity>" &
            quantity & "</Quantity></Incident>")
    End Function

    ' A click reaches a button only on a window that is shown, as the user's is.
    Private Shared Function Shown() As Form1
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    ' Acts on the window that opens next, once the message loop that shows it runs.
    Private Shared Sub Answer(act As Action(Of Form))
        ' The delay lets the new window open first; the last entry in OpenForms is taken to be
        ' that window.
        Dim timer As New Timer With {.Interval = 300}
        AddHandler timer.Tick, Sub()
                                   ' Stopping first makes the action run once, even if it blocks.
                                   timer.Stop()
                                   act(Application.OpenForms(Application.OpenForms.Count - 1))
                               End Sub
        timer.Start()
    End Sub

    ' Clicks the button, then types the path into the Open dialog's file name box and presses Open.
    Private Shared Sub Choose(button As Button, path As String)
        Answer(Sub(dialog)
                   ' Assumes the file name box has focus when the dialog opens.
                   dialog.ActiveControl.Text = path
                   dialog.AcceptButton.PerformClick()
               End Sub)
        ' The click blocks while the dialog is modal, which is why Answer is armed beforehand.
        button.PerformClick()
    End Sub

    <Fact>
    Public Sub StartRunsForm1()
        Dim shown As String = Nothing
        Answer(Sub(window)
                   shown = window.GetType().Name & ": " & window.Text
                   window.Close()
               End Sub)
        ' The call returns only after the callback closes the window, so shown is set before the
        ' assert.
        GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, Nothing)
        Assert.Equal("Form1: Incident XML Validator - Department of Transportation", shown)
    End Sub

    <Fact>
    Public Sub BrowseButtonsPutTheChosenFileInTheirOwnBoxes()
        Dim form = Shown()
        Dim xml = Incident("1", "2")
        Choose(form.btnSchemaPath, Schema)
        Choose(form.btnXMLFile, xml)
        Assert.Equal(Schema & "|" & xml, form.txtSchemaPath.Text & "|" & form.txtXMLPath.Text)
    End Sub

    <Fact>
    Public Sub ValidateNumbersEachRunsOwnErrorsOrReportsAPassOrShowsWhatFailed()
        Dim form = Shown()
        form.txtSchemaPath.Text = Schema
        form.txtXMLPath.Text = Incident("x", "y")
        form.btnValidate.PerformClick()
        ' The pattern starts at "(1)" and allows only two lines, so errors carried over from the
        ' first click would fail it.
        form.btnValidate.PerformClick()
        Assert.Matches("^\(1\) .*ReportNumber.*\n\(2\) .*Quantity[^\n]*$", form.txtValidationResult.Text)
        form.txtXMLPath.Text = Incident("7", "2.5")
        form.btnValidate.PerformClick()
        Assert.Equal("XML passed the schema validation.", form.txtValidationResult.Text)
        ' A nonexistent path must be reported in the result box, naming it, rather than thrown.
        form.txtXMLPath.Text = Schema & ".missing"
        form.btnValidate.PerformClick()
        Assert.Contains(Schema & ".missing", form.txtValidationResult.Text)
    End Sub

    <Fact>
    Public Sub ValidateXMLRethrowsASchemaOfAnotherNamespace()
        ' A namespace other than the schema's target makes ValidateXML throw instead of reporting.
        Assert.ThrowsAny(Of Exception)(Sub() Call New Form1().ValidateXML(Schema, Incident("1", "2"), "urn:another"))
    End Sub

    <Fact>
    Public Sub ResetEmptiesBothPathsAndTheResultButKeepsTheNamespace()
        Dim form = Shown()
        form.txtSchemaPath.Text = Schema
        form.txtXMLPath.Text = Schema
        form.txtValidationResult.Text = "(1) error"
        form.btnClear.PerformClick()
        ' One assert covers all four boxes: three empty, and the namespace box still holds Spills.
        Assert.Equal("|||" & Spills, String.Join("|", form.txtSchemaPath.Text, form.txtXMLPath.Text,
            form.txtValidationResult.Text, form.txtSchemaNameSpace.Text))
    End Sub
End Class
