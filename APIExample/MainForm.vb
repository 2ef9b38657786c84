Option Compare Text

Imports System.Text
Imports System.Security
Imports System.Xml
Imports System.Web

''' <summary>
''' A Windows form that runs sample asset operations through a Connector. Each button builds a
''' query, command or XML document, calls the connector, and shows either ErrorMessage or a
''' flattened view of the returned XML in InfoBox. WebsiteChanged rebuilds the connector whenever
''' the website, username, password or access type changes and the website parses as an absolute
''' URI, so a changed setting takes effect on the next click. _xml carries fetched records from
''' GetOneAsset or GetMultipleAssets through ChangeXML to SaveChanged, and _assetid carries the id
''' from CreateNewAsset to the disposal and delete buttons. Each setting is written to My.Settings
''' as it changes and reloaded on Load.
''' </summary>
Public Class MainForm
    ''' <summary>
    ''' WebsiteChanged replaces this with a new instance rather than updating it, so any logon hash
    ''' is lost and the user must log on again after editing a setting.
    ''' </summary>
    Private c As Connector
    ''' <summary>
    ''' Holds the last record set fetched or edited; ChangeXML and SaveChanged work on it, and while
    ''' it is empty SaveChanged does nothing.
    ''' </summary>
    Private _xml As String = ""
    ''' <summary>
    ''' Stays empty until CreateNewAsset saves successfully.
    ''' </summary>
    Private _assetid As String = ""
    Private sub EnableControls()
        If Instr(txtUsername.Text,"\") > 0 Then
            txtPassword.Enabled = False
        Else 
            txtPassword.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Connect never throws, so a failure shows only through ErrorMessage; success needs both
    ''' Loggedon and an empty ErrorMessage.
    ''' </summary>
    Private Sub Logon_Click(sender As Object, e As EventArgs) Handles Logon.Click
        Try
            Dim password As String
            If Instr(txtUsername.Text,"\") > 0 Then
                password = "$challengeresponse$"
            Else 
                password = txtPassword.Text
            End If
            ' Copied char by char because Connect takes a SecureString; in REST mode Connect does
            ' not use it.
            Dim ss As New SecureString 
            For Each theChar As System.Char In password ' Fill the SecureString  
                ss.AppendChar(theChar)
            Next
            ' connect to  the server 
            c.Connect( txtUsername.Text,
                        ss)
            If c.Loggedon And c.ErrorMessage = "" Then
                InfoBox.Text = "Logged on OK" 
            Else 
                InfoBox.Text = "Logon failed : " & c.ErrorMessage
            End If
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub

    Private Sub GetAssets_Click(sender As Object, e As EventArgs) Handles GetAssets.Click
        Try
            ' The "p?name=value" form matches what XmlToParameters builds, and QueryXML puts it in
            ' argument slot 4.
            Dim parameters As String = "p?custodianid=11"
            Dim s As String = c.QueryXML("Assets With a Specified Custodian",
                                         parameters)
            ' QueryXML returns "" on failure, so ErrorMessage, not the return value, chooses the
            ' branch.
            If c.ErrorMessage <> "" Then
                InfoBox.Text = c.ErrorMessage
            Else
                InfoBox.Text =   XMLToString(s)
            End If
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub

    Private Sub SearchCustodian_Click(sender As Object, e As EventArgs) _
    Handles SearchCustodian.Click
        Try
            Dim parameters as string= "p?searchfor=jordan"
            Dim s As String = c.QueryXML("Custodian Search",
                                         parameters )
            If c.ErrorMessage <> "" Then
                InfoBox.Text = c.ErrorMessage
            Else
                InfoBox.Text =   XMLToString(s)
            End If
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub

    Private Sub GetOneAsset_Click(sender As Object, e As EventArgs) Handles GetOneAsset.Click
        Try
            ' Get one asset on edit mode
            Dim s As String = c.CommandXML("AssetXML",
                                           "EDIT","2")
            If c.ErrorMessage <> "" Then
                InfoBox.Text = c.ErrorMessage
            Else
                InfoBox.Text =   XMLToString(s)
            End If
            ' Stored even after a failed call, in which case it becomes "" and SaveChanged then
            ' skips.
            _xml = s
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub

    Private Sub ChangeXML_Click(sender As Object, e As EventArgs) Handles ChangeXML.Click
        Try
            ' Change a notes field in _xml to the current time
            Dim s As String = "Updated by api test " & Now.ToString("dd-MMM-yyyy HH:mm:ss")
            ' The server maps the field name "Notes" to the tag used in the record XML, and that
            ' tag is then used as an XPath relative to each record.
            Dim tagid As String = c.CommandXML("FieldTag",
                                               "Notes")
            If c.ErrorMessage <> "" Then Throw New Exception (c.ErrorMessage)
            ' Change the xml
            ' Load the xml result into an xml document object
            Dim assetXML As XmlDocument = New XmlDocument ()
            assetXML.LoadXml(_xml)
            ' Change the notes field in each record
            Dim xn As XmlNode
            ' Each child of the root element is one record.
            For Each xn In assetXML.DocumentElement.ChildNodes
                ' Select the notes field
                Dim notesfield As XmlNode  = xn.SelectSingleNode(tagid)
                Dim currentvalue As String = notesfield.InnerText
                ' Only empty notes or notes written by an earlier run are overwritten, so other
                ' notes survive and repeated clicks just refresh the time stamp.
                If currentvalue="" Orelse currentvalue.StartsWith("Updated by api test") Then
                    notesfield.InnerText = s
                End If
            Next
            ' The edited document replaces _xml, so the next SaveChanged sends this change.
            _xml = assetXML.OuterXml
            InfoBox.Text &= vbcrlf & "XML Changed " & vbcrlf & "notes=" & s & vbcrlf & XMLToString(_xml) & vbcrlf & vbcrlf & XMLToString (_XML)

        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub

    Private Sub SaveChanged_Click(sender As Object, e As EventArgs) Handles SaveChanged.Click
        Try
            ' Does nothing when no records have been fetched.
            If _xml <> "" Then
                ' The reply is not shown; only ErrorMessage decides the message.
                Dim result As String = c.Save(_xml)
                If c.ErrorMessage <> "" Then
                    InfoBox.Text = c.ErrorMessage
                Else
                    InfoBox.Text = "XML saved" & vbcrlf & XMLToString(_xml)
                End If
            End If
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub

    Private Sub CreateNewAsset_Click(sender As Object, e As EventArgs) Handles CreateNewAsset.Click
        Try
            ' Create a new asset. The default fields for an asset are
            ' retrieved with the command NEW, in this case a standard it asset (type 1) is created
            ' The create date is set to the current date/time and the asset is set
            ' to be in service
            Dim s As String = c.CommandXML("AssetXML",
                                           "NEW",
                                           "1",
                                           "DatePurchased",Now.ToString("dd-MMM-yyyy HH:mm:ss"),
                                           "StatusID","2")
            ' Throwing routes the failure to HandleError's message box and stops before LoadXml
            ' would parse an empty reply.
            If c.ErrorMessage <> "" Then Throw New Exception(c.ErrorMessage)
            ' set the asset description in the new asset
            ' Set an asset description in the new asset
            Dim newAsset As XmlDocument = New XmlDocument ()
            newAsset.LoadXml(s)
            Dim xn As XmlNode
            ' Only the first record of the returned template is edited, and the description goes
            ' into its A20 element.
            xn = newAsset.DocumentElement.ChildNodes(0)
            xn.SelectSingleNode("A20").InnerText = "Test Asset Created by API Example Program"
            s = newAsset.OuterXml
            Dim id As String = c.Save(s)
            If c.ErrorMessage <> "" Then
                InfoBox.Text = c.ErrorMessage
            Else
                ' The id is taken as everything after the first eight characters of the save
                ' reply, e.g. a 12-character reply yields a 4-character id.
                _assetid = id.Substring(8)
                InfoBox.Text = "XML saved:" & id & vbcrlf & "New Asset ID is " & _assetid & vbcrlf & s
            End If

        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub

    Private Sub DisposeOfAsset_Click(sender As Object, e As EventArgs) Handles DisposeOfAsset.Click
        Try
            ' dispose of an asset
            Dim dispXML As String = "<BulkDisposal_T><BulkDisposal_R><a>1</a><b>0</b>" _
            & "<D39>" & Now.ToString("dd-MMM-yyyy HH:mm:ss") & "</D39><FixedList></FixedList>" _
            & "<AID>" & _assetid & "</AID>" _
            & "<SID>" & 6 & "</SID>" _
            & "<BID>1</BID><B1ID></B1ID><ValueToDispose></ValueToDispose><WriteDownCurrencyCode></WriteDownCurrencyCode><WriteDown>100%</WriteDown>" _
            & "<SaleProceedsCurrencyCode></SaleProceedsCurrencyCode><SaleProceeds></SaleProceeds><SaleExpensesCurrencyCode></SaleExpensesCurrencyCode><SaleExpenses>0.00</SaleExpenses><SBID>7</SBID>" _
            & "<PurgeFlag>0</PurgeFlag><Transfer></Transfer><Transfer1></Transfer1><Transfer2></Transfer2><Transfer3></Transfer3></BulkDisposal_R></BulkDisposal_T>"
          
            ' Sent through SaveSpecial with the "specialbulkdisposal" subcommand; the date element
            ' holds the current time in the same dd-MMM-yyyy HH:mm:ss form used elsewhere, and the
            ' record differs from DeleteAsset's only in PurgeFlag 0.
            Dim s As String = c.SaveSpecial("specialbulkdisposal",
                                            dispXML)
            If c.ErrorMessage <> "" Then
                InfoBox.Text = c.ErrorMessage 
            Else 
                InfoBox.Text = "Disposal completed:" & s & vbcrlf & "Asset ID was " & _assetid & vbcrlf 
            End If
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub

    Private Sub DeleteAsset_Click(sender As Object, e As EventArgs) Handles DeleteAsset.Click
        Try
            ' delete an asset from the database using disposal
            Dim dispXML As String = "<BulkDisposal_T><BulkDisposal_R><a>1</a><b>0</b>" _
            & "<D39>" & Now.ToString("dd-MMM-yyyy HH:mm:ss") & "</D39><FixedList></FixedList>" _
            & "<AID>" & _assetid & "</AID>" _
            & "<SID>" & 6 & "</SID>" _
            & "<BID>1</BID><B1ID></B1ID><ValueToDispose></ValueToDispose><WriteDownCurrencyCode></WriteDownCurrencyCode><WriteDown>100%</WriteDown>" _
            & "<SaleProceedsCurrencyCode></SaleProceedsCurrencyCode><SaleProceeds></SaleProceeds><SaleExpensesCurrencyCode></SaleExpensesCurrencyCode><SaleExpenses>0.00</SaleExpenses><SBID>7</SBID>" _
            & "<PurgeFlag>1</PurgeFlag><Transfer></Transfer><Transfer1></Transfer1><Transfer2></Transfer2><Transfer3></Transfer3></BulkDisposal_R></BulkDisposal_T>"
            ' Same disposal record as DisposeOfAsset except PurgeFlag is 1, which is the
            ' difference the delete relies on.
            Dim s As String = c.SaveSpecial("specialbulkdisposal",
                                            dispXML)
            If c.ErrorMessage <> "" Then
                InfoBox.Text = c.ErrorMessage
            Else
                InfoBox.Text = "Disposal completed:" & s & vbcrlf & "Asset ID was " & _assetid & vbcrlf
            End If
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub

    Private Sub GetMultipleAssets_Click(sender As Object, e As EventArgs) Handles GetMultipleAssets.Click
        Try
            ' Get several assets by id
            Dim s As String = c.CommandXML("AssetXML",
                                           "LIST_ALL",
                                           "FIXEDLIST",
                                           "1,2,3,4,5")
            If c.ErrorMessage <> "" Then
                InfoBox.Text = c.ErrorMessage
            Else
                InfoBox.Text =   XMLToString(s)
            End If
            ' Kept so ChangeXML and SaveChanged can work on this set as well.
            _xml = s
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Parses a query string typed into txtCustom, e.g. "command=AssetXML&amp;arg0=EDIT&amp;arg1=2"
    ''' gives commandName "AssetXML" with v(0)="EDIT" and v(1)="2"; keys other than command and argN
    ''' are ignored.
    ''' </summary>
    Private Sub GetCustom(sQueryString As String)
        Dim queryParams  As Specialized.NameValueCollection = HttpUtility.ParseQueryString(sQueryString)
 
        Dim commandName as string= ""
        ' v has 41 slots (0 to 40); slots that are not set stay Nothing and are passed in place,
        ' so each argN keeps its index.
        Dim v(40) as String
        For Each key As String In queryParams.Keys
            If key = "command" Then 
                commandName = queryParams.Get(key)
            ElseIf key.StartsWith("arg",StringComparison.CurrentCultureIgnoreCase) 
                ' The characters after "arg" give the slot, and a key such as "argx" fails
                ' IsNumeric and is skipped.
                Dim n as String = key.Substring(3)
                If isnumeric(n) Then
                    Dim pos As Integer = CInt(n)
                    Dim value As String = queryParams.Get(key)
                    ' A value containing "<" is treated as XML and flattened, e.g.
                    ' "<p><id>5</id></p>" becomes "p?id=5&".
                    If value.IndexOf("<")>-1 Then
                        value = XmlToParameters(value)
                    End If
                    v(pos) = value
                End If
            End If
        Next

        ' Without a command key nothing is sent and InfoBox keeps its text.
        If commandName <>"" Then
            Dim s As String = c.CommandXML(commandName,v)
            If c.ErrorMessage <> "" Then
                InfoBox.Text = c.ErrorMessage
            Else
                InfoBox.Text =   XMLToString(s)
            End If
            _xml = s
        End If
    End Sub

    Private Sub RunTransform_Click(sender As Object, e As EventArgs) Handles RunTransform.Click
        Try
            ' Run a transformation and save the output pdf to the local disk
            Dim result As String = c.SaveSpecial("specialdbtransformrun",
                                                 "<params><test>Location</test></params>",
                                                 "API Example Transform - Get All Assets PDF")
            If c.ErrorMessage <> "" Then
                InfoBox.Text = c.ErrorMessage
            Else
                ' The reply is a server path: Mid(result, 9) drops its first eight characters and
                ' backslashes become slashes, so "SCRIPTS\out\a.pdf" gives DataPath &
                ' "/out/a.pdf".
                Dim sLocal As String = My.Application.Info.DirectoryPath & "\report.pdf"
                ' remove the SCRIPTS part of the result
                Dim sURL As String = c.DataPath & "/" & Mid(result,9).Replace("\","/")
                ' get the file
                Dim webClient As New System.Net.WebClient 
                ' A plain WebClient is used, so the download carries none of the connector's
                ' session headers.
                webClient.DownloadFile(sURL,sLocal)
                ' and open it
                Dim psi  As System.Diagnostics.ProcessStartInfo = New System.Diagnostics.ProcessStartInfo ()
                ' Explorer opens the file with the viewer associated with .pdf on this machine;
                ' the path is quoted so spaces survive.
                psi.FileName = "explorer"
                psi.Arguments =   """" & sLocal & """"
                System.Diagnostics.Process.Start(psi)
                InfoBox.Text = "PDF File " & sLocal & " launched in a new window"
            End If
        Catch ex As Exception
            HandleError (ex)
        End Try
    End Sub

    Private Sub GetAllAssets_Click(sender As Object, e As EventArgs) Handles GetAssetsAll.Click
        Try
            ' The empty parameters string still fills argument slot 4, and the REST path skips it.
            Dim s As String = c.QueryXML("All Assets", "")
            If c.ErrorMessage <> "" Then
                InfoBox.Text = c.ErrorMessage
            Else
                InfoBox.Text = XMLToString(s)
            End If
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub

    Private Sub GetAssetsJSON_Click(sender As Object, e As EventArgs) Handles GetAssetsJSON.Click
        Try
            'Perform a restful query
            If c.AccessType = "REST" Then  
                ' Asks for "json" rather than "XML" format, so the returned returncode value is
                ' shown raw instead of going through XMLToString.
                Dim s As String = c.Restful("", "json", "commandprocessor", "AssetXML", "", "10269") 
                If c.ErrorMessage <> "" Then 
                    InfoBox.Text = c.ErrorMessage 
                Else 
                    InfoBox.Text = s 
                End If 
            Else 
                InfoBox.Text = "This example only works with the restful API method"
            End If 
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub
    ' Revise the xml file into a text string for display
    Private Function XMLToString(xml As String) as String
        ' Flattens each record to one line: a 1-based row number, then every child's text, each
        ' followed by a comma, e.g. <r><a>x</a><b>y</b></r> gives "1,x,y,"; nested markup is
        ' reduced to its InnerText.
        Dim result as New system.Text.StringBuilder 
        Dim doc As XmlDocument = New XmlDocument ()
        doc.LoadXml(xml)
        Dim xn As XmlNode
        Dim rowIndex As Integer
        For Each xn In doc.DocumentElement.ChildNodes
            rowIndex += 1
            result.Append(rowindex).Append(","c)
            For Each child As XmlNode  In xn.childnodes
                result.Append(child.InnerText).Append (","c)
            Next
            result.Append(vbCrLf)
        Next
        Return result.ToString()
    End Function
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Each restored value fires its control's change handler, which saves the setting and rebuilds
    ''' the connector, so the final WebsiteChanged call runs with all fields filled.
    ''' </summary>
    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' get the saved username and password
            Dim vEntry As String =CStr( My.Settings("Restful"))
            If vEntry = "" Then
                'To allow for issues with the old defaults, set the combobox to  the first item
                cboAccessType.SelectedIndex = 0
            Else
                ' The stored value is the combobox index saved by
                ' cboAccessType_SelectedIndexChanged.
                cboAccessType.SelectedIndex = CInt(vEntry )
            End If

            vEntry = CStr( My.Settings("Website"))
            If vEntry = "" Then
                vEntry = "https://mycompany.hosted.example"
            End if
            txtWebsite.Text = vEntry
            ' Get the username
            vEntry = CStr( My.Settings("UserName"))
            If vEntry = "" Then
                ' get the local user and domain 
                txtUsername.Text = Environment.UserDomainName & "\" & Environment.UserName
                txtPassword.Text = ""
            Else
                txtUsername.Text = vEntry
                Dim s As String  = CStr(My.Settings("Password"))
                ' the password is saved encrypted for this user; one that can't be decrypted loads empty
                Try
                    ' Reverses what txtPassword_TextChanged stored; with CurrentUser scope only
                    ' the same Windows account can decrypt it.
                    txtPassword.Text = Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(s), Nothing, DataProtectionScope.CurrentUser))
                Catch
                    txtPassword.Text = ""
                End Try
            End If
            txtCustom.Text = CStr( My.Settings("Custom"))
            WebsiteChanged()
        Catch ex As Exception
            HandleError(ex)
            ' don't worry if we can't reload settings
        End Try

    End Sub

    Private Sub cboAccessType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAccessType.SelectedIndexChanged
        ' The index, not the text, is stored; MainForm_Load restores it by index.
        My.Settings("Restful") = cboAccessType.SelectedIndex
        WebsiteChanged()
        My.Settings.Save()
        EnableControls()
    End Sub

    Private Sub txtUsername_TextChanged(sender As Object, e As EventArgs) Handles txtUsername.TextChanged
        My.Settings("UserName") = txtUsername.Text
        My.Settings.Save()
        WebsiteChanged()
    End Sub

    Private Sub txtPassword_TextChanged(sender As Object, e As EventArgs) Handles txtPassword.TextChanged
        ' Each keystroke encrypts the whole password for the current Windows user and stores it as
        ' Base64; an empty box is stored as an encrypted empty string.
        My.Settings("Password") = Convert.ToBase64String(ProtectedData.Protect(Encoding.UTF8.GetBytes(txtPassword.Text), Nothing, DataProtectionScope.CurrentUser))
        My.Settings.Save()
        WebsiteChanged()
    End Sub

    Private Sub txtWebsite_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtWebsite.TextChanged
        ' save the new website
        If txtWebsite.Text <> "website" And txtWebsite.Text <> "" Then
            My.Settings("Website") = txtWebsite.Text
            My.Settings.Save()
        End If
        WebsiteChanged()
    End Sub

    Private Sub txtCustom_KeyUp(sender As Object, e As KeyEventArgs) Handles txtCustom.KeyUp
        Try
            Select Case e.KeyCode
                ' Enter runs the typed query string; SuppressKeyPress keeps the key from reaching
                ' the textbox.
                Case Keys.Enter
                    My.Settings("Custom") = txtCustom.Text
                    GetCustom(txtCustom.Text)
                    e.Handled = True
                    e.SuppressKeyPress = True
            End Select
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' When the website text does not parse as an absolute URI, the previous connector stays and
    ''' only EnableControls runs.
    ''' </summary>
    Private Sub WebsiteChanged()
        ' there has been a change to the website - update the connector
        Dim myUri As Uri = Nothing
        Uri.TryCreate(txtWebsite.Text, UriKind.Absolute, myUri)
        If myUri IsNot Nothing Then
            ' The database is the first portion of the name - guest.hosted...
            Dim sHost As String
            If myUri.Host = "x7" then sHost = "localhost" Else sHost = myUri.Host
            ' The first dot-separated label of the host names the database, e.g.
            ' "demo.hosted.example" gives "demo".
            Dim database As String = myUri.Host.Split("."c)(0)
            If database = "localhost" Then
                ' the name might have db= in it, if so use that for the database
                Dim q As String = myUri.Query
                Dim queryParams  As Specialized.NameValueCollection = HttpUtility.ParseQueryString(q)
                If not queryParams("database") = "" Then
                    database = queryParams("database")
                End If
            End If
            ' Uri.Port returns the scheme's default when none is written, so e.g. 443 is passed
            ' explicitly for https; LocalPath becomes the subdirectory, and the username doubles
            ' as the API key for REST calls made without logon.
            c = New Connector(database,
                            myUri.Port,
                            sHost,
                            myUri.Scheme,
                            myUri.LocalPath,
                            txtUsername.Text)
            ' The first four characters of the combobox text set the mode, which Connector
            ' compares against "WSDL" and "REST".
            c.AccessType = Strings.Left(cboAccessType.Text, 4)
        End If
        EnableControls()
    End Sub
    ''' <summary>
    ''' Each child of the root becomes key=value from its element name and InnerText, in document
    ''' order, so the result ends with "&amp;", or is just "p?" when the root has no children.
    ''' </summary>
    Private Function XmlToParameters(s As String) As String
        Dim xml As XmlDocument = New XmlDocument ()
        xml.LoadXml(S)
        Dim result As New StringBuilder("p?")
        Dim child As XmlNode
        For Each child In xml.DocumentElement.ChildNodes()
            Dim key As String = child.Name
            Dim value As String = child.InnerText
            result.Append(key & "=" & value & "&")
        Next
        Return result.ToString()
    End Function
    ''' <summary>
    ''' An inner exception's message is appended after a blank line, so a wrapped failure shows its
    ''' cause.
    ''' </summary>
    Private Sub HandleError(ex As Exception)
        Dim s As String = ex.Message
        If ex.InnerException IsNot Nothing Then s &= vbcrlf & vbcrlf & ex.InnerException.Message
        msgbox("Error:" & s,vbExclamation,"garreDex API Examples")
    End Sub

    Private Sub GetForm_Click(sender As Object, e As EventArgs) Handles GetForm.Click
        Try
            'Perform a restful query
            If c.AccessType = "REST" Then  
                ' Uses the "form" branch of Restful: the argument is inserted as raw query text
                ' and the page is returned as it is, so the "all" output key and the format play
                ' no part there.
                Dim s As String = c.Restful("all", "json", "form", "", "", "form=jira asset panel&assetid=1") 
                If c.ErrorMessage <> "" Then 
                    InfoBox.Text = c.ErrorMessage 
                Else 
                    InfoBox.Text = s 
                End If 
            Else 
                InfoBox.Text = "The get form example only works with the restful API method"
            End If 
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub
End Class
