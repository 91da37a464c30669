''' <summary>
''' Keeps a list of header lines in header.xml next to the executable and lets the user edit them in
''' a grid. On load, Start creates the file through CreateEmptyTable when it is absent. It then
''' reads the file into the DataSet ds, rebuilds the grid's columns with FormatDgvHeader and copies
''' each row's text_in_header into the grid. Button3 copies the grid back into ds.Tables(0) and
''' saves it to the same file. XMLFilePath is set by Start and must be set before either of the
''' other two methods runs.
''' </summary>
Public Class frmHeader
    Private XMLFilePath As String
    Private Property ds As DataSet
    ''' <summary>
    ''' Writes a Table root holding one element named TableName, with an empty child element for
    ''' each column name, so that reading the file back gives a table of that name with those
    ''' columns. It returns False after a message box if writing throws.
    ''' </summary>
    Private Function CreateEmptyTable(ByVal TableName As String, ByVal ParamArray ColumnNames() As String) As Boolean

        Dim wtr As New Xml.XmlTextWriter(XMLFilePath, System.Text.Encoding.UTF8)
        Try
            wtr.WriteStartDocument(True)
            wtr.Formatting = Xml.Formatting.Indented
            wtr.Indentation = 2

            wtr.WriteStartElement("Table")
            wtr.WriteStartElement(TableName)
            For Each col In ColumnNames
                wtr.WriteStartElement(col)
                wtr.WriteString(String.Empty)
                wtr.WriteEndElement()
            Next
            wtr.WriteEndElement()
            wtr.WriteEndElement()

            wtr.WriteEndDocument()
            wtr.Close()
        Catch ex As Exception
            MsgBox("Cannot create new table.")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Clears the grid's columns before adding the hidden row column and the editable text column,
    ''' so a second call does not duplicate them. DataPropertyName matches the XML column names.
    ''' </summary>
    Private Function FormatDgvHeader(ByRef ObjDgv As DataGridView) As Boolean

        Dim RowColumn As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim TextColumn As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()

        With RowColumn
            .Name = "row"
            .HeaderText = "Řádek"
            .DataPropertyName = "row"
            .Visible = False
            .ReadOnly = False
        End With

        With TextColumn
            .Name = "text_in_header"
            .HeaderText = "Text v hlavičce"
            .DataPropertyName = "text_in_header"
            .Visible = True
            .ReadOnly = False
        End With

        Try
            ObjDgv.Columns.Clear()
            ObjDgv.Columns.AddRange(New DataGridViewColumn() {RowColumn, TextColumn})
            'hide empty header column at the behind
            'if empty is visible then saves empty line to 
            'database and error is raised.
            ObjDgv.RowHeadersVisible = False
        Catch ex As Exception
            MsgBox("Cannot format datagridview.")
            Return False
        End Try

        Return True
    End Function
    Private Sub frmHeader_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Start()
    End Sub
    Sub Start()
        ds = New DataSet
        XMLFilePath = Application.StartupPath + "\header.xml"

        'create new XML table if not exists
        If Not IO.File.Exists(XMLFilePath) Then
            ' End stops the whole application when the file cannot be created; the same happens
            ' below if the grid cannot be formatted.
            If Not CreateEmptyTable("row", "text_in_header", "data_in_header") Then End
        End If

        'read xml to dataset
        Dim rdr As Xml.XmlReader = Xml.XmlReader.Create(XMLFilePath, _
            New Xml.XmlReaderSettings)

        ' ReadXml turns each row element into a row of ds.Tables(0), with one column for each
        ' child element.
        ds.ReadXml(rdr)
        rdr.Close()

        ' Lists the bracketed placeholders that header lines may contain.
        Label1.Text = "[SOURCE] - Doplní do hlavičky název zdroje" & vbCrLf & _
        "[BROADCAST_NAME] - Doplní do hlavičky název relace" & vbCrLf & _
        "[NEWS_NAME] - Doplní do hlavičky název zprávy" & vbCrLf & _
        "[DATE] - Doplní do hlavičky datum relace" & vbCrLf & _
        "[MODERATORS] - Doplní do hlavičky seznam moderátorů" & vbCrLf & _
        "[EDITORS] - Doplní do hlavičky seznam redaktorů" & vbCrLf & _
        "[GUESTS] - doplní do hlavičky seznam hostů" & vbCrLf & _
        "[BROADCAST_TIME] - doplní do hlavičky čas vysílání" & vbCrLf & _
        "[LENGTH] - doplní do hlavičky roszah" & vbCrLf & _
        "[ORDER] - doplní do hlavičky pořadí zprávy" & vbCrLf & _
        "[TEXT] - doplní text zprávy" & vbCrLf & _
        "[EMPTY_LINE] - vloží prázdnou řádku"


        'format datagridview
        If Not Me.FormatDgvHeader(Me.DataGridView1) Then End

        ' The rows are copied into the grid rather than bound to it: under Mono a bound grid loses
        ' the rows typed in its new-row line. Uložit copies them back.
        For Each radek As DataRow In ds.Tables(0).Rows
            ' Nothing fills the hidden row column, so only the text reaches the grid and
            ' data_in_header is never shown.
            Me.DataGridView1.Rows.Add(Nothing, radek("text_in_header"))
        Next

        'allow user to add rows
        Me.DataGridView1.AllowUserToAddRows = True

    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim objDt As DataTable

        ' Commits a cell that is still being edited; without this, its typed text would be missing
        ' from the copy below.
        Me.DataGridView1.EndEdit()

        ' The grid's rows replace the table's; text_in_header is the table's first column, as
        ' CreateEmptyTable writes it.
        objDt = ds.Tables(0)
        objDt.Rows.Clear()
        For Each radek As DataGridViewRow In Me.DataGridView1.Rows
            ' Skips the new-row line at the bottom, so it never becomes an empty table row.
            If Not radek.IsNewRow Then objDt.Rows.Add(radek.Cells("text_in_header").Value)
        Next
        Try
            ' Overwrites header.xml with the table, and the next Start reads this file back.
            objDt.WriteXml(XMLFilePath)
            MsgBox("Data has been saved.")
        Catch ex As Exception
            MsgBox("Data cannot be saved.")
        End Try

    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Hides the form rather than closing it, so this form instance and its grid contents
        ' remain for the next time it is shown.
        Me.DataGridView1.AllowUserToAddRows = False
        Me.Hide()
    End Sub
End Class
