Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Npgsql

''' <summary>
''' The running site as a browser meets it: one person's cookies, the pages' forms, and the
''' database behind it, on the connection string of the site's Web.config.
''' </summary>
Public Class Site
    Public Const Address As String = "http://127.0.0.1:8080/"
    Public Const Screen As String = "src/LabResultParameterscreen.aspx"
    Public Shared ReadOnly Root As String = FindRoot(AppContext.BaseDirectory)
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})

    Private Shared Function FindRoot(ByVal folder As String) As String
        Return If(File.Exists(Path.Combine(folder, "Web.config")), folder, FindRoot(Path.GetDirectoryName(folder.TrimEnd("/"c))))
    End Function

    ''' <summary>Signs in through the stand-in and returns the screen that it goes to.</summary>
    Public Function SignIn(ByVal hospital As String, ByVal lab As String, ByVal user As String) As String
        Return Post("stubs/SignIn.aspx", New Dictionary(Of String, String) From {{"HoCode", hospital}, {"LbCode", lab}, {"UserCode", user}})
    End Function

    Public Function Open(ByVal page As String) As String
        Return client.GetStringAsync(Address & page).Result
    End Function

    Public Function Post(ByVal page As String, ByVal fields As Dictionary(Of String, String)) As String
        Dim answer As HttpResponseMessage = client.PostAsync(Address & page, New FormUrlEncodedContent(fields)).Result
        Return answer.EnsureSuccessStatusCode().Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>The values of a select's options, and the one marked selected (Nothing for none).</summary>
    Public Shared Function SelectOf(ByVal html As String, ByVal name As String) As (Options As List(Of String), Selected As String, Disabled As Boolean)
        Dim tag As Match = Regex.Match(html, "<select name=""" & name & """([^>]*)>(.*?)</select>", RegexOptions.Singleline)
        Dim options As New List(Of String), selected As String = Nothing
        For Each opt As Match In Regex.Matches(tag.Groups(2).Value, "<option([^>]*)>")
            options.Add(WebUtility.HtmlDecode(Regex.Match(opt.Value, "value=""([^""]*)""").Groups(1).Value))
            If opt.Value.Contains("selected=") Then selected = options.Last()
        Next
        Return (options, selected, tag.Groups(1).Value.Contains("disabled="))
    End Function

    ''' <summary>The fields that a browser posts with the page's form as it stands, but for the buttons.</summary>
    Public Shared Function FormFields(ByVal html As String) As Dictionary(Of String, String)
        Dim fields As New Dictionary(Of String, String)
        For Each tag As Match In Regex.Matches(html, "<input [^>]*>")
            Dim attr As Func(Of String, String) = Function(a) WebUtility.HtmlDecode(Regex.Match(tag.Value, " " & a & "=""([^""]*)""").Groups(1).Value)
            Dim type As String = attr("type")
            If type <> "submit" AndAlso (type <> "checkbox" OrElse tag.Value.Contains("checked=")) Then fields(attr("name")) = attr("value")
        Next
        For Each tag As Match In Regex.Matches(html, "<textarea [^>]*name=""(\w+)""[^>]*>(.*?)</textarea>", RegexOptions.Singleline)
            fields(tag.Groups(1).Value) = WebUtility.HtmlDecode(tag.Groups(2).Value)
        Next
        For Each tag As Match In Regex.Matches(html, "<select name=""(\w+)""")
            Dim box = SelectOf(html, tag.Groups(1).Value)
            If Not box.Disabled AndAlso box.Options.Count > 0 Then fields(tag.Groups(1).Value) = If(box.Selected, box.Options(0))
        Next
        Return fields
    End Function

    ''' <summary>Runs SQL on the site's database, values as the parameters @p0, @p1 and so on.</summary>
    Public Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As DataTable
        Dim connection As String = XDocument.Load(Path.Combine(Root, "Web.config")).Descendants("add").First(Function(e) e.@name = "LabDb").@connectionString
        Dim dt As New DataTable
        Using con As New NpgsqlConnection(connection)
            Dim cmd As New NpgsqlCommand(text, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            con.Open()
            dt.Load(cmd.ExecuteReader())
        End Using
        Return dt
    End Function
End Class
