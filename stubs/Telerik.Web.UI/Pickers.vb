' Stand-in for the Telerik ASP.NET AJAX control library, written from how this project's page calls it.
' RadDatePicker and RadTimePicker render the browser's own <input type="date"> / <input type="time">;
' SelectedDate comes from the post (Nothing when empty or not parsable).
Namespace Telerik.Web.UI

    Public MustInherit Class RadPickerBase
        Inherits WebControl
        Implements IPostBackDataHandler

        Private _selectedDate As Nullable(Of DateTime)
        Private ReadOnly _dateInput As New RadDateInput()

        Public Property Skin As String

        Public ReadOnly Property DateInput As RadDateInput
            Get
                Return _dateInput
            End Get
        End Property

        ''' <summary>
        ''' Read-only here, unlike Telerik's pickers, whose SelectedDate can be set. A date comes
        ''' only from the post or view state, and Clear empties it.
        ''' </summary>
        Public ReadOnly Property SelectedDate As Nullable(Of DateTime)
            Get
                Return _selectedDate
            End Get
        End Property

        Public Sub Clear()
            _selectedDate = Nothing
        End Sub

        ' The input type and the value format the browser uses for it.
        Protected MustOverride ReadOnly Property InputType As String
        Protected MustOverride ReadOnly Property ValueFormat As String
        ' Turns the posted text into the selected date, or Nothing.
        Protected MustOverride Function Parse(ByVal text As String) As Nullable(Of DateTime)

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            Dim value As String = ""
            If _selectedDate.HasValue Then value = _selectedDate.Value.ToString(ValueFormat, CultureInfo.InvariantCulture)
            writer.Write("<input type=""" & InputType & """" & Attr("id", ClientID) & Attr("name", UniqueID) & Attr("value", value))
            If Not Enabled Then writer.Write(" disabled=""disabled""")
            ' Width and Height are not written, only the markup's style attribute, while Telerik's
            ' pickers take their size from Width.
            If Attributes("style") <> "" Then writer.Write(Attr("style", Attributes("style")))
            writer.Write(" />")
        End Sub

        Public Function LoadPostData(ByVal postDataKey As String, ByVal postCollection As NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            _selectedDate = Parse(postCollection(postDataKey))
            Return False
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
        End Sub

        Protected Overrides Function SaveViewState() As Object
            Dim saved As String = Nothing
            If _selectedDate.HasValue Then saved = _selectedDate.Value.ToString("o", CultureInfo.InvariantCulture)
            Return New Pair(MyBase.SaveViewState(), saved)
        End Function

        Protected Overrides Sub LoadViewState(ByVal savedState As Object)
            Dim p As Pair = TryCast(savedState, Pair)
            If p Is Nothing Then
                MyBase.LoadViewState(savedState)
                Return
            End If
            MyBase.LoadViewState(p.First)
            If p.Second Is Nothing Then
                _selectedDate = Nothing
            Else
                _selectedDate = DateTime.Parse(CStr(p.Second), CultureInfo.InvariantCulture, DateTimeStyles.RoundtripKind)
            End If
        End Sub

    End Class

    <ValidationProperty("SelectedDate")>
    Public Class RadDatePicker
        Inherits RadPickerBase

        ''' <summary>
        ''' Culture is kept but never used. The native date input shows the browser's own format,
        ''' whereas Telerik's picker formats the date by this culture.
        ''' </summary>
        Public Property Culture As CultureInfo

        Protected Overrides ReadOnly Property InputType As String
            Get
                Return "date"
            End Get
        End Property

        Protected Overrides ReadOnly Property ValueFormat As String
            Get
                Return "yyyy-MM-dd"
            End Get
        End Property

        Protected Overrides Function Parse(ByVal text As String) As Nullable(Of DateTime)
            Dim d As DateTime
            If DateTime.TryParseExact(text, "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
            Return Nothing
        End Function

    End Class

    ' The selected "date" of a time picker is today with the posted time.
    <ValidationProperty("SelectedDate")>
    Public Class RadTimePicker
        Inherits RadPickerBase

        Protected Overrides ReadOnly Property InputType As String
            Get
                Return "time"
            End Get
        End Property

        Protected Overrides ReadOnly Property ValueFormat As String
            Get
                Return "HH:mm"
            End Get
        End Property

        Protected Overrides Function Parse(ByVal text As String) As Nullable(Of DateTime)
            Dim t As DateTime
            If DateTime.TryParseExact(text, New String() {"HH:mm", "HH:mm:ss", "HH:mm:ss.fff"}, CultureInfo.InvariantCulture, DateTimeStyles.None, t) Then
                Return DateTime.Today.Add(t.TimeOfDay)
            End If
            Return Nothing
        End Function

    End Class

    ' Only configured by the markup (its ID); it has no effect here.
    Public Class RadDateInput
        Public Property ID As String
    End Class

End Namespace
