''' <summary>
''' A test of the page as a person uses it: each test starts from the tests' data, signed in as
''' jsmith (Alan Admin, security administrator, Admin on lists 1-3, View on list 4).
''' </summary>
Public MustInherit Class PageTest

    Protected ReadOnly site As Site

    Protected Sub New(ByVal site As Site)
        Me.site = site
        site.Reset()
    End Sub

    Protected Function Open(ByVal query As String) As Browser
        Return New Browser(site).Open("/passwords/shared/addpermissions.aspx?" & query)
    End Function

    ''' <summary>The Servers list (1), as its permissions page links here.</summary>
    Protected Function OpenList() As Browser
        Return Open("PasswordListID=1&NavFrom=PasswordLists")
    End Function

    ''' <summary>A search on the Access Permissions tab; groups when asked.</summary>
    Protected Shared Function Search(ByVal page As Browser, ByVal text As String, Optional ByVal groups As Boolean = False) As Browser
        If groups Then page.Fill("SearchForRadioButton", "Security Group").PostBack("SearchForRadioButton_1")
        Return page.Fill("SearchTextBox", text).Click("SearchButton")
    End Function

    ''' <summary>Selects search results and clicks a grant button.</summary>
    Protected Shared Function Grant(ByVal page As Browser, ByVal button As String, ParamArray names As String()) As Browser
        Return page.SelectItems("SearchResultsListBox", names).Click(button)
    End Function

    ''' <summary>Turns dual approval on and picks the two approvers by search.</summary>
    Protected Shared Function ChooseApprovers(ByVal page As Browser, ByVal primary As String, ByVal secondary As String) As Browser
        page.Fill("CountdownTimerRadioList", "YesCountdownTimer").PostBack("CountdownTimerRadioList_1")
        page.Fill("SearchTextBox1", primary.Split(" "c)(0)).Click("SearchButton1").SelectItems("SearchResultsListBox1", primary)
        Return page.Fill("SearchTextBox2", secondary.Split(" "c)(0)).Click("SearchButton2").SelectItems("SearchResultsListBox2", secondary)
    End Function

    Protected Function Rows(ByVal sql As String, ParamArray values As Object()) As DataTable
        Return site.Query(sql, values)
    End Function

End Class
