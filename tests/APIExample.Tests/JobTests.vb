Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's jobs, each driven through MainForm against the stand-in server, in each access
''' type that the job offers (0 = WSDL/SOAP, 1 = Restful).
''' </summary>
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new JobTests for each test case and calls Dispose after it, so every test
    ''' starts with its own freshly shown form.
    ''' </summary>
    Private ReadOnly f As New MainForm

    ''' <summary>
    ''' Show comes first so that the settings the form loads when shown (see MainFormTests) cannot
    ''' overwrite the website set here, which points every test at the local server's x7 database.
    ''' </summary>
    Public Sub New()
        f.Show()
        f.txtWebsite.Text = "http://localhost:58978/?database=x7"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    ''' <summary>
    ''' For index 0 the boxes get a user name and password; for index 1 the user name box gets a key
    ''' and the password stays empty. Returns the info box text after the Logon click.
    ''' </summary>
    Private Function Logon(access As Integer) As String
        f.cboAccessType.SelectedIndex = access
        f.txtUsername.Text = If(access = 0, "admin", "7F3A-API-KEY")
        f.txtPassword.Text = If(access = 0, "secret", "")
        Return Click(f.Logon)
    End Function

    ''' <summary>
    ''' PerformClick raises Click synchronously, so the info box already holds the handler's output
    ''' when it is read.
    ''' </summary>
    Private Function Click(b As Button) As String
        b.PerformClick()
        Return f.InfoBox.Text
    End Function

    ''' <summary>
    ''' OnKeyUp is protected on Control, so it is invoked by reflection to raise KeyUp with Enter on
    ''' the custom box; the test then reads whatever that handling wrote to the info box.
    ''' </summary>
    Private Function Custom(query As String) As String
        f.txtCustom.Text = query
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.txtCustom, {New KeyEventArgs(Keys.Enter)})
        Return f.InfoBox.Text
    End Function

    ''' <summary>
    ''' After a good logon, a second attempt with a bad password (index 0) or an unknown key (index
    ''' 1) must report the server's reason after "Logon failed : ".
    ''' </summary>
    <Theory, InlineData(0), InlineData(1)>
    Public Sub LogonSucceedsAndReportsWhyItFails(access As Integer)
        Assert.Equal("Logged on OK", Logon(access))
        f.txtUsername.Text = If(access = 0, "admin", "NO-SUCH-KEY")
        f.txtPassword.Text = "wrong"
        Assert.Equal("Logon failed : " & If(access = 0, "Invalid user name or password", "Unknown API key"), Click(f.Logon))
    End Sub

    ''' <summary>
    ''' A domain-qualified user name logs on with the password box left empty; MainFormTests shows
    ''' that such a name disables that box.
    ''' </summary>
    <Fact>
    Public Sub WindowsAccountLogsOnByChallengeResponse()
        f.cboAccessType.SelectedIndex = 0
        f.txtUsername.Text = "WORKGROUP\apiuser"
        Assert.Equal("Logged on OK", Click(f.Logon))
    End Sub

    <Theory, InlineData(0), InlineData(1)>
    Public Sub SearchCustodiansFindsJordan(access As Integer)
        Logon(access)
        ' One CSV row ending in a comma and CrLf; the leading 1 is a row number, as the next test
        ' shows, and 11 is the custodian the asset rows refer to.
        Assert.Equal("1,11,Jordan Baker,Finance," & vbCrLf, Click(f.SearchCustodian))
    End Sub

    <Theory, InlineData(0), InlineData(1)>
    Public Sub CustodianAssetsAreNumberedRows(access As Integer)
        Logon(access)
        ' RemoveEmptyEntries drops the empty piece after the trailing CrLf, so only the three data
        ' rows remain.
        Dim rows = Click(f.GetAssets).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        ' The first four characters hold the row number and then the asset ID, so "2,3," is row 2
        ' for asset 3. This only works while both values are single digits.
        Assert.Equal({"1,1,", "2,3,", "3,5,"}, rows.Select(Function(r) r.Substring(0, 4)))
        Assert.All(rows, Sub(r) Assert.Contains(",11,", r))
    End Sub

    <Theory, InlineData(0), InlineData(1)>
    Public Sub GetAssetsOneToFive(access As Integer)
        Logon(access)
        Dim rows = Click(f.GetMultipleAssets).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        ' Field 1 of each row is the asset ID, so IDs 1 to 5 must come back in this order.
        Assert.Equal({"1", "2", "3", "4", "5"}, rows.Select(Function(r) r.Split(","c)(1)))
    End Sub

    <Theory, InlineData(0), InlineData(1)>
    Public Sub GetAllAssets(access As Integer)
        Logon(access)
        Dim s = Click(f.GetAssetsAll)
        ' Only fragments are checked, so assets 1 and 42 must appear with their descriptions
        ' whatever row numbers they get.
        Assert.Contains(",1,1,Laptop 14in,", s)
        Assert.Contains(",42,2,Docking station,", s)
    End Sub

    <Theory, InlineData(0), InlineData(1)>
    Public Sub AssetsAsJsonNeedRestful(access As Integer)
        Logon(access)
        Dim s = Click(f.GetAssetsJSON)
        If access = 0 Then
            Assert.Equal("This example only works with the restful API method", s)
        Else
            ' Under Restful the info box holds a JSON array, and the first object's A20 value is
            ' the description (A20 is the Description tag in WebServiceTests).
            Assert.Equal("Laptop 14in", Newtonsoft.Json.Linq.JArray.Parse(s)(0)("A20").ToString())
        End If
    End Sub

    <Theory, InlineData(0), InlineData(1)>
    Public Sub GetFormNeedsRestful(access As Integer)
        Logon(access)
        Dim s = Click(f.GetForm)
        If access = 0 Then
            Assert.Equal("The get form example only works with the restful API method", s)
        Else
            Assert.Contains("<h1>Asset 1: Laptop 14in</h1>", s)
        End If
    End Sub

    <Theory, InlineData(0), InlineData(1)>
    Public Sub GetOneAssetEditAndSaveIt(access As Integer)
        Logon(access)
        Assert.StartsWith("1,2,1,Desktop tower & keyboard,", Click(f.GetOneAsset))
        ' ChangeXML appends this prefix plus a stamp to the notes, and the 20 characters after the
        ' prefix are kept as that stamp.
        Dim notes = "notes=Updated by api test "
        Assert.Contains(notes, Click(f.ChangeXML))
        Dim stamp = f.InfoBox.Text.Split({notes}, StringSplitOptions.None)(1).Substring(0, 20)
        Assert.StartsWith("XML saved", Click(f.SaveChanged))
        ' The second form sets no fields before its Logon click, so it uses whatever the form
        ' loads when shown. Finding the stamp after reloading shows the save reached the server.
        Using again As New MainForm
            again.Show()
            again.Logon.PerformClick()
            again.GetOneAsset.PerformClick()
            Assert.Contains(",Updated by api test " & stamp, again.InfoBox.Text)
        End Using
    End Sub

    <Theory, InlineData(0), InlineData(1)>
    Public Sub NothingIsSavedOrDisposedBeforeItIsHeldOrCreated(access As Integer)
        Logon(access)
        ' With nothing loaded or created, SaveChanged leaves the logon message as it was, and
        ' DisposeOfAsset reports an empty asset ID.
        Assert.Equal("Logged on OK", Click(f.SaveChanged))
        Assert.Equal("Asset '' not found", Click(f.DisposeOfAsset))
    End Sub

    ''' <summary>
    ''' Returns the new asset's ID, taken as the text between "New Asset ID is " and the next CrLf.
    ''' </summary>
    Private Function CreateAsset() As String
        Dim s = Click(f.CreateNewAsset)
        Assert.Contains("Test Asset Created by API Example Program", s)
        Return s.Split({"New Asset ID is "}, StringSplitOptions.None)(1).Split({vbCrLf}, StringSplitOptions.None)(0)
    End Function

    <Theory, InlineData(0), InlineData(1)>
    Public Sub CreateANewAsset(access As Integer)
        Logon(access)
        Dim id = CreateAsset()
        ' The new asset is read back through a custom AssetXML EDIT query, and field 1 must be the
        ' returned ID.
        Assert.StartsWith("1," & id & ",1,Test Asset Created by API Example Program,", Custom("command=AssetXML&arg0=EDIT&arg1=" & id))
    End Sub

    <Theory, InlineData(0), InlineData(1)>
    Public Sub DisposeOfTheCreatedAsset(access As Integer)
        Logon(access)
        Dim id = CreateAsset()
        ' The form still holds the asset just created, so DisposeOfAsset acts on it instead of
        ' reporting an empty ID.
        Assert.StartsWith("Disposal completed:1 asset(s) disposed", Click(f.DisposeOfAsset))
        Dim fields = Custom("command=AssetXML&arg0=EDIT&arg1=" & id).Split(","c)
        ' After disposal, field 5 reads 6 and field 8 starts with today's date in the 11-character
        ' dd-MMM-yyyy form.
        Assert.Equal("6", fields(5))
        Assert.Equal(Now.ToString("dd-MMM-yyyy"), fields(8).Substring(0, 11))
    End Sub

    <Theory, InlineData(0), InlineData(1)>
    Public Sub DeleteTheCreatedAsset(access As Integer)
        Logon(access)
        Dim id = CreateAsset()
        Assert.StartsWith("Disposal completed:", Click(f.DeleteAsset))
        ' Unlike disposal, deletion removes the asset, so the same EDIT query now reports it as
        ' not found.
        Assert.Equal("Asset '" & id & "' not found", Custom("command=AssetXML&arg0=EDIT&arg1=" & id))
    End Sub

    <Theory, InlineData(0), InlineData(1)>
    Public Sub RunATransformationToPdf(access As Integer)
        Logon(access)
        Dim s = Click(f.RunTransform)
        ' The reply reads "PDF File <path> launched in a new window". Stripping the prefix and
        ' suffix leaves the path, whose backslashes become forward slashes.
        Dim file = s.Substring("PDF File ".Length).Replace(" launched in a new window", "").Replace("\", "/")
        ' ASCII decoding is enough to check the %PDF header and the text run for asset 1's row.
        Dim pdf = System.Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(file))
        Assert.StartsWith("%PDF", pdf)
        Assert.Contains("(1  1  Laptop 14in", pdf)
        ' The form's private field c holds its Connector, reached by reflection so that
        ' SaveSpecial can be given an unknown transformation name. The failure must land in
        ' ErrorMessage without an exception.
        Dim c = CType(GetType(MainForm).GetField("c", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Connector)
        c.SaveSpecial("specialdbtransformrun", "<params/>", "Assets & Custodians #2")
        Assert.Equal("Unknown transformation 'Assets & Custodians #2'", c.ErrorMessage)
    End Sub

    <Theory, InlineData(0), InlineData(1)>
    Public Sub CustomCommandTurnsXmlArgumentsIntoParameters(access As Integer)
        Logon(access)
        ' arg4 carries an XML fragment whose AssetIDList limits the result to asset 42.
        Assert.StartsWith("1,42,2,Docking station,", Custom("command=AssetXML&arg0=10432&arg4=<param><AssetIDList>42</AssetIDList></param>&format=XML"))
    End Sub
End Class
