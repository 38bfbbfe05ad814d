''' <summary>
''' A user of the running site (README's start command) at http://127.0.0.1:8080, with its own
''' cookies, and the site's database for the data a test writes and reads back.
''' </summary>
Public Class Site

    Public Const BaseUrl As String = "http://127.0.0.1:8080"
    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.CookieContainer = New Net.CookieContainer, .AllowAutoRedirect = False})
    Private _url As String

    ''' <summary>The last page this user was given.</summary>
    Public Property Html As String

    ''' <summary>The folder of src/, found from the test's folder.</summary>
    Public Shared ReadOnly Property SrcFolder As String
        Get
            Dim folder As New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
            Do Until IO.File.Exists(IO.Path.Combine(folder.FullName, "src", "web.config"))
                folder = folder.Parent
            Loop
            Return IO.Path.Combine(folder.FullName, "src")
        End Get
    End Property

    ''' <summary>A fresh code, so that each test has patients, visits and users of its own.</summary>
    Public Shared Function NewCode(prefix As String) As String
        Return prefix & Guid.NewGuid().ToString("N").Substring(0, 10)
    End Function

    Public Shared Function Query(sql As String, ParamArray values() As Object) As DataTable
        Dim connectionString As String = XDocument.Load(IO.Path.Combine(SrcFolder, "web.config")).Descendants("add").
            First(Function(e) CStr(e.Attribute("name")) = "EMR").Attribute("connectionString").Value
        Using connection As New Npgsql.NpgsqlConnection(connectionString)
            connection.Open()
            Dim command As New Npgsql.NpgsqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("p" & i, values(i))
            Next
            Dim table As New DataTable
            table.Load(command.ExecuteReader())
            Return table
        End Using
    End Function

    ''' <summary>GET without following a redirect; returns the response.</summary>
    Public Function [Get](url As String) As HttpResponseMessage
        Dim response As HttpResponseMessage = _client.GetAsync(BaseUrl & url).Result
        Html = response.Content.ReadAsStringAsync().Result
        _url = url
        Return response
    End Function

    Public Sub SignIn(userCode As String, doCode As String)
        Dim response As HttpResponseMessage = [Get]("/SignIn.aspx?UserCode=" & userCode & "&DoCode=" & doCode)
        Assert.Equal(Net.HttpStatusCode.Found, response.StatusCode)
    End Sub

    ''' <summary>Opens the Vitals page with the query the page reads.</summary>
    Public Function Open(ptNo As String, visitNo As String, visitDate As String, doCode As String) As String
        Dim response As HttpResponseMessage = [Get]("/EMR/Vitals.aspx?PT_No=" & ptNo & "&VisitNo=" & visitNo & "&VisitDate=" & visitDate & "&VisitStatus=O&DoCode=" & doCode)
        Assert.Equal(Net.HttpStatusCode.OK, response.StatusCode)
        Return Html
    End Function

    ''' <summary>The value of the input whose id ends with the given id (the grid's entry boxes carry prefixes).</summary>
    Public Function Value(id As String) As String
        Dim input As String = Inputs().Single(Function(attributes) Regex.IsMatch(attributes, " id=""[^""]*" & id & """"))
        Return Net.WebUtility.HtmlDecode(Regex.Match(input, " value=""([^""]*)""").Groups(1).Value)
    End Function

    ''' <summary>The attributes of each input of the last page (an attribute's value may hold "&gt;").</summary>
    Private Function Inputs() As IEnumerable(Of String)
        Return Regex.Matches(Html, "<input((?:\s+[^\s=/>]+=""[^""]*"")*)\s*/?>").Cast(Of Match).Select(Function(m) m.Groups(1).Value)
    End Function

    ''' <summary>
    ''' Posts the last page's form back as a browser would: its hidden and text inputs, with the
    ''' entry boxes named by the end of their names set to the given values.
    ''' </summary>
    Public Function PostBack(eventFields As IDictionary(Of String, String), Optional boxes As IDictionary(Of String, String) = Nothing) As String
        Dim fields As New Dictionary(Of String, String)
        For Each attributes As String In Inputs()
            Dim type As String = Regex.Match(attributes, " type=""([^""]*)""").Groups(1).Value
            Dim name As String = Regex.Match(attributes, " name=""([^""]*)""").Groups(1).Value
            If type = "hidden" OrElse type = "text" Then
                fields(name) = Net.WebUtility.HtmlDecode(Regex.Match(attributes, " value=""([^""]*)""").Groups(1).Value)
            End If
        Next
        For Each box In If(boxes, New Dictionary(Of String, String))
            fields(fields.Keys.Single(Function(name) name.EndsWith(box.Key))) = box.Value
        Next
        For Each field In eventFields
            fields(field.Key) = field.Value
        Next
        Dim response As HttpResponseMessage = _client.PostAsync(BaseUrl & _url, New FormUrlEncodedContent(fields)).Result
        Html = response.Content.ReadAsStringAsync().Result
        Assert.Equal(Net.HttpStatusCode.OK, response.StatusCode)
        Return Html
    End Function

    ''' <summary>Presses Save with the entry boxes set to the given values.</summary>
    Public Function Save(boxes As IDictionary(Of String, String), Optional alert As String = "N") As String
        Return PostBack(New Dictionary(Of String, String) From {{"__EVENTTARGET", "btSave"}, {"hisAlert", alert}}, boxes)
    End Function

    ''' <summary>Clicks an image button (imgEdit or ImgCopy) of a grid's row.</summary>
    Public Function Click(button As String) As String
        Dim name As String = Regex.Match(Html, "name=""([^""]*" & Regex.Escape(button) & ")""").Groups(1).Value
        Assert.NotEmpty(name)
        Return PostBack(New Dictionary(Of String, String) From {{name & ".x", "5"}, {name & ".y", "5"}})
    End Function

End Class
