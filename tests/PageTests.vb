Imports System.IO
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Npgsql
Imports Xunit

' Drives the page as a user does: over HTTP through nginx, fastcgi-mono-server4 and PostgreSQL, as start.sh starts them.
Public Class PageTests

    Const Site As String = "http://127.0.0.1:8080/"
    Shared ReadOnly Sections As String() = {"divShow", "divQms", "divOPReg", "divPharmacyDispensing", "divSettings", "divOpTokenCalls", "divPharmBill"}
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own twelve hex characters
    ''' and its rows never clash with those of other tests or earlier runs.
    ''' </summary>
    ReadOnly Code As String = Guid.NewGuid().ToString("N").Substring(0, 12)

    Private Shared Sub Execute(ByVal sql As String, ByVal ParamArray values As Object())
        Using con As New NpgsqlConnection("Host=127.0.0.1;Database=cas;Username=cas;Password=cas")
            con.Open()
            Dim cmd As New NpgsqlCommand(sql, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function GetPage(ByVal path As String) As String
        Using client As New HttpClient()
            ' Blocks on the task; a non-success status throws, which fails the test.
            Return client.GetStringAsync(Site & path).Result
        End Using
    End Function

    Private Shared Function Shown(ByVal html As String) As String()
        ' A section counts as shown unless its exact hidden markup appears, and the result keeps
        ' the order of Sections, so assertions compare order too.
        Return Sections.Where(Function(id) Not html.Contains("id=""" & id & """ style=""display:none""")).ToArray()
    End Function

    Private Shared Function Outlets(ByVal html As String) As List(Of String)
        ' Turns each option into value=text, for example 0=--Select--.
        Return Regex.Matches(html, "<option[^>]*value=""([^""]*)"">([^<]*)<").Cast(Of Match)().Select(Function(m) m.Groups(1).Value & "=" & m.Groups(2).Value).ToList()
    End Function

    <Fact>
    Sub UserSeesOnlyTheSectionsOfTheirRightsInModuleTV()
        Dim sql As String = "INSERT INTO USER_MENU_RIGHTS VALUES (@p0, @p1, @p2, @p3)"
        ' U1 holds two rights in TV; the QMS right and U2's right must not leak in, so only
        ' divShow and divPharmBill are expected.
        Execute(sql, Code, "U1", "TV", "TV_SHOWSCREENS")
        Execute(sql, Code, "U1", "TV", "TV_PHARMACY_TOKEN")
        Execute(sql, Code, "U1", "QMS", "TV_SETTINGS")
        Execute(sql, Code, "U2", "TV", "TV_QUERY_MANAGEMENT")
        Dim html As String = GetPage("stubs/signin.ashx?HoCode=" & Code & "&UserCode=U1&UserName=Ann")
        Assert.Equal({"divShow", "divPharmBill"}, Shown(html))
    End Sub

    <Fact>
    Sub OutletsListEveryPharmacyUnderSelect()
        Execute("INSERT INTO PHARMACY VALUES (@p0, @p1), (@p2, @p3)", Code & "A", "North " & Code, Code & "B", "South " & Code)
        Dim html As String = GetPage("src/displaysystemhome.aspx")
        Dim items As List(Of String) = Outlets(html)
        Assert.Equal("0=--Select--", items(0))
        Assert.Contains(Code & "A=North " & Code, items)
        Assert.Contains(Code & "B=South " & Code, items)
        ' The outlet that the user picks stays chosen when the page posts back.
        Dim form As Dictionary(Of String, String) = Regex.Matches(html, "<input type=""hidden"" name=""([^""]*)"" id=""[^""]*"" value=""([^""]*)""").Cast(Of Match)().ToDictionary(Function(m) m.Groups(1).Value, Function(m) m.Groups(2).Value)
        form("DdlOutLet") = Code & "B"
        Using client As New HttpClient()
            html = client.PostAsync(Site & "src/displaysystemhome.aspx", New FormUrlEncodedContent(form)).Result.Content.ReadAsStringAsync().Result
        End Using
        Assert.Contains("<option selected=""selected"" value=""" & Code & "B"">", html)
    End Sub

    <Fact>
    Sub FailedRightsLookUpIsLoggedAndHidesEverySection()
        Execute("INSERT INTO PHARMACY VALUES (@p0, @p1)", Code, "East " & Code)
        ' Climbs four levels from the test output directory to reach the site's App_Data log.
        Dim log As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "App_Data", "DisplaySystem.log")
        ' Remembering the old length lets the check read only what this request appended; a
        ' missing file counts as empty.
        Dim before As Long = If(File.Exists(log), New FileInfo(log).Length, 0)
        ' No sign-in happens, so the session holds no user codes.
        Dim html As String = GetPage("src/displaysystemhome.aspx")
        Assert.Empty(Shown(html))
        Assert.Contains(Code & "=East " & Code, Outlets(html))
        Assert.Contains("Method : CheckUserRights", File.ReadAllText(log).Substring(CInt(before)))
    End Sub

End Class
