''' <summary>Signing in, opening and saving, through the page as ./start serves it (SITE_URL, else 127.0.0.1:8080).</summary>
Public Class PageTests
    ''' <summary>
    ''' SITE_URL overrides the address; without it the tests expect the site on local port 8080.
    ''' </summary>
    Private Shared ReadOnly Site As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")

    ''' <summary>
    ''' Builds the page address with patient P1 fixed; the default date is day/month/year, and a
    ''' caller passes 31/02/2026 to reach the invalid-date path.
    ''' </summary>
    Private Shared Function PageUrl(doctor As String, visit As String, Optional visitDate As String = "15/12/2026") As String
        Return "/EMR/Gynaecology.aspx?DoCode=" & doctor & "&VisitNo=" & visit & "&pt_no=P1&VisitDate=" & visitDate
    End Function

    Private Shared Function NewClient() As HttpClient
        ' Redirects are not followed, so the tests can see the 302 to sign-in; the cookie
        ' container keeps the session cookie between requests, which is what keeps a client signed
        ' in.
        Dim handler As New HttpClientHandler With {.AllowAutoRedirect = False, .CookieContainer = New CookieContainer}
        Return New HttpClient(handler) With {.BaseAddress = New Uri(Site)}
    End Function

    ''' <summary>A client whose session the sign-in stand-in has given user U1 of hospital THO.</summary>
    Private Shared Function SignedIn() As HttpClient
        Dim client As HttpClient = NewClient()
        client.GetAsync("/Login.aspx?UserCode=U1&HoCode=" & Hospital & "&ReturnUrl=/").Wait()
        Return client
    End Function

    ''' <summary>The tag of the input whose id is given.</summary>
    Private Shared Function Input(html As String, id As String) As String
        ' Matches within one tag only; the result is an empty string when no input has that id.
        Return Regex.Match(html, "<input[^>]* id=""" & id & """[^>]*>").Value
    End Function

    ''' <summary>Opens the page, then clicks Save as the browser does: a partial postback of UpdatePanel2.</summary>
    Private Shared Function Save(client As HttpClient, url As String, fields As Dictionary(Of String, String)) As String
        Dim html As String = client.GetStringAsync(url).Result
        ' These fields repeat what the ScriptManager posts for an async postback from btSave in
        ' UpdatePanel2; with __ASYNCPOST and the X-MicrosoftAjax header the server answers with a
        ' partial-rendering delta instead of a full page.
        fields("ScriptManager1") = "UpdatePanel2|btSave"
        fields("__EVENTTARGET") = "btSave"
        fields("__EVENTARGUMENT") = ""
        fields("__ASYNCPOST") = "true"
        ' View state and event validation must come from the page just fetched, or ASP.NET rejects
        ' the postback; the regex takes the value attribute of each hidden input.
        For Each hidden As String In {"__VIEWSTATE", "__EVENTVALIDATION"}
            fields(hidden) = Regex.Match(Input(html, hidden), "value=""([^""]*)""").Groups(1).Value
        Next
        Dim request As New HttpRequestMessage(HttpMethod.Post, url) With {.Content = New FormUrlEncodedContent(fields)}
        request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        Return client.SendAsync(request).Result.Content.ReadAsStringAsync().Result
    End Function

    <Fact>
    Sub SignIn_SendsAUserWithoutSessionToTheStandIn_AndBackToThePage()
        Dim client As HttpClient = NewClient()
        Dim url As String = PageUrl("T1", NewVisit())
        ' With no session, CheckSession answers 302 Found to /Login.aspx with the page's raw URL
        ' encoded as ReturnUrl.
        Dim toSignIn As HttpResponseMessage = client.GetAsync(url).Result
        Assert.Equal(HttpStatusCode.Found, toSignIn.StatusCode)
        Dim signIn As String = toSignIn.Headers.Location.OriginalString
        Assert.StartsWith("/Login.aspx?ReturnUrl=", signIn)
        Dim back As HttpResponseMessage = client.GetAsync(signIn & "&UserCode=U1&HoCode=" & Hospital).Result
        Assert.Equal(url, back.Headers.Location.OriginalString)
        Dim page As HttpResponseMessage = client.GetAsync(url).Result
        Assert.Equal(HttpStatusCode.OK, page.StatusCode)
        ' The label shows the page itself rendered rather than the sign-in form.
        Assert.Contains("<label for=""txtBreast"">Breast</label>", page.Content.ReadAsStringAsync().Result)
    End Sub

    <Fact>
    Sub Open_ShowsTheNotesSavedOnTheDoctorsConsultation()
        Dim visit As String = NewVisit()
        Dim key As Long = AddConsultation(visit, "T1")
        AddNotes(key, "breast of " & visit)
        Dim html As String = SignedIn().GetStringAsync(PageUrl("T1", visit)).Result
        Assert.Contains(">breast of " & visit & "</textarea>", html)
        Assert.Contains("value=""" & key & """", Input(html, "hidOPNKey"))
        ' AddNotes stored anc_gynsui "P", anc_gynobese "Y" and anc_gynwellbuilt "N", so Present
        ' and Obese must render checked and Absent and Well built unchecked.
        Assert.Contains("checked", Input(html, "rdoSUIPresent"))
        Assert.DoesNotContain("checked", Input(html, "rdoSUIAbsent"))
        Assert.Contains("checked", Input(html, "chkObese"))
        Assert.DoesNotContain("checked", Input(html, "chkWellBuilt"))
    End Sub

    <Fact>
    Sub Open_ShowsTheDepartmentsNotes_WhenTheDoctorHasNoConsultationOrNoNotes()
        Dim visit As String = NewVisit()
        AddNotes(AddConsultation(visit, "T1"), "by T1")
        Dim client As HttpClient = SignedIn()
        ' T2 has no consultation on this visit, yet the page shows T1's notes, as T1 shares T2's
        ' department; hidOPNKey has no value since T2 has no key.
        Dim html As String = client.GetStringAsync(PageUrl("T2", visit)).Result
        Assert.Contains(">by T1</textarea>", html)
        Assert.DoesNotContain("value=", Input(html, "hidOPNKey"))

        ' Once T2 has its own consultation without notes, the notes shown are still T1's while
        ' hidOPNKey takes T2's key.
        Dim ownKey As Long = AddConsultation(visit, "T2")
        html = client.GetStringAsync(PageUrl("T2", visit)).Result
        Assert.Contains(">by T1</textarea>", html)
        Assert.Contains("value=""" & ownKey & """", Input(html, "hidOPNKey"))
    End Sub

    <Fact>
    Sub Save_WritesTheExamination_AndShowsTheMessage()
        Dim visit As String = NewVisit()
        Dim answer As String = Save(SignedIn(), PageUrl("T1", visit), New Dictionary(Of String, String) From {
            {"txtBreast", "saved breast"}, {"rdoSUIPresent", "rdoSUIAbsent"}, {"chkPCOS", "on"}})
        ' The reply is a delta, so the message arrives as a startup script and the textarea inside
        ' the refreshed panel.
        Assert.Contains("ShowError('Info','Data Saved Successfully');", answer)
        Assert.Contains(">saved breast</textarea>", answer)
        Dim saved As String = "SELECT n.{0} FROM anc_gynaecology n JOIN op_consultation c USING (opn_key) WHERE c.visit_no = @p0 AND c.do_code = 'T1'"
        Assert.Equal("saved breast", Execute(String.Format(saved, "anc_gynbreast"), visit))
        ' SUI posted as Absent is stored as "A", PCOS diet ticked as "Y", and obese, not posted,
        ' as "N".
        Assert.Equal("A", Execute(String.Format(saved, "anc_gynsui"), visit))
        Assert.Equal("Y", Execute(String.Format(saved, "anc_gynpcodiet"), visit))
        Assert.Equal("N", Execute(String.Format(saved, "anc_gynobese"), visit))
    End Sub

    <Fact>
    Sub Save_WithAnInvalidVisitDate_SavesNothing_ShowsTheError_AndWritesTheLog()
        Dim visit As String = NewVisit()
        ' 31/02/2026 has the shape of dd/MM/yyyy but is no date, so the save must fail.
        Dim url As String = PageUrl("T1", visit, "31/02/2026")
        Dim answer As String = Save(SignedIn(), url, New Dictionary(Of String, String) From {{"txtBreast", "not saved"}})
        Assert.Contains("ShowError('Error','Failed to save');", answer)
        ' A count of 0 shows that not even the consultation row was created.
        Assert.Equal(0L, Execute("SELECT count(*) FROM op_consultation WHERE visit_no = @p0", visit))
        Dim folder As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' Walks up from the test binaries' folder to the one holding src/App_Data, where the
        ' page's log file is read.
        Do Until Directory.Exists(Path.Combine(folder.FullName, "src", "App_Data"))
            folder = folder.Parent
        Loop
        Dim log As String = File.ReadAllText(Path.Combine(folder.FullName, "src", "App_Data", "EMR.log"))
        ' The log must hold the exception message followed by the page URL as its path.
        Assert.Contains("Exception: Invalid Visit Date Exception Path : " & url, log)
    End Sub
End Class
