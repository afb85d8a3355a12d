'Shared helper of the stand-ins in this folder (no module of the maker): the plain panel every
'stand-in window shows. It lists the values the window was handed (its properties), each call it
'receives with its arguments, and has one button per event the window declares. A button raises
'its event with the comma-separated values typed into the argument box; a parameter of type Object
'is the sender and gets the window itself.
Imports System.Collections.Generic
Imports System.Reflection

Friend Class StubPanel
    Private MyWin As Form
    Private ValuesList As New ListBox
    Private CallsList As New ListBox
    Private ArgsBox As New TextBox
    Private EditBoxes As New List(Of TextBox)

    'Editable names the properties the program reads back from the window; each gets a text box.
    Public Sub New(ByVal Win As Form, ByVal ParamArray Editable() As String)
        MyWin = Win
        'Docking is laid out from the last control added, so the list that fills comes first.
        ValuesList.Name = "ValuesList"
        ValuesList.Dock = DockStyle.Fill
        ValuesList.IntegralHeight = False
        Win.Controls.Add(ValuesList)
        CallsList.Name = "CallsList"
        CallsList.Dock = DockStyle.Bottom
        CallsList.Height = 120
        CallsList.IntegralHeight = False
        Win.Controls.Add(CallsList)

        If Editable.Length > 0 Then
            Dim EditPanel As New FlowLayoutPanel
            EditPanel.Name = "EditPanel"
            EditPanel.Dock = DockStyle.Top
            EditPanel.AutoSize = True
            For Each PropName As String In Editable
                Dim Caption As New Label
                Caption.Text = PropName
                Caption.AutoSize = True
                EditPanel.Controls.Add(Caption)
                Dim Box As New TextBox
                Box.Name = "Edit" & PropName
                Box.Tag = PropName
                Box.Width = 150
                AddHandler Box.TextChanged, AddressOf EditChanged
                EditPanel.Controls.Add(Box)
                EditBoxes.Add(Box)
            Next
            Win.Controls.Add(EditPanel)
        End If

        Dim Buttons As New List(Of Button)
        For Each Ev As EventInfo In Win.GetType().GetEvents(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            'An event named for a moment (GraderIsClosing, Top100IsClosing) is raised by its
            'window at that moment, not by a button.
            If Ev.Name.EndsWith("IsClosing") Then Continue For
            Dim Btn As New Button
            Btn.Name = "Raise" & Ev.Name
            Btn.Text = Ev.Name
            Btn.AutoSize = True
            Btn.Tag = Ev
            AddHandler Btn.Click, AddressOf RaiseClicked
            Buttons.Add(Btn)
        Next
        If Buttons.Count > 0 Then
            Dim EventPanel As New FlowLayoutPanel
            EventPanel.Name = "EventPanel"
            EventPanel.Dock = DockStyle.Top
            EventPanel.AutoSize = True
            Dim Caption As New Label
            Caption.Text = "Event arguments (comma-separated):"
            Caption.AutoSize = True
            EventPanel.Controls.Add(Caption)
            ArgsBox.Name = "ArgsBox"
            ArgsBox.Width = 250
            EventPanel.Controls.Add(ArgsBox)
            EventPanel.Controls.AddRange(Buttons.ToArray())
            Win.Controls.Add(EventPanel)
        End If

        AddHandler Win.Load, AddressOf WindowLoad
        AddHandler Win.Activated, AddressOf ShowValues
    End Sub

    'Appends one call with its arguments to the list of calls, e.g. AddItemsFromTabs(-2).
    Public Sub LogCall(ByVal Name As String, ByVal ParamArray Args() As Object)
        Dim Parts As New List(Of String)
        For Each Arg As Object In Args
            Parts.Add(Quote(Arg))
        Next
        CallsList.Items.Add(Name & "(" & String.Join(", ", Parts.ToArray()) & ")")
        ShowValues(Nothing, Nothing)
    End Sub

    Private Sub WindowLoad(ByVal sender As Object, ByVal e As EventArgs)
        For Each Box As TextBox In EditBoxes
            Box.Text = Describe(MyWin.GetType().GetProperty(CStr(Box.Tag)).GetValue(MyWin, Nothing))
        Next
        ShowValues(sender, e)
    End Sub

    'Lists Name = value for the base window's properties and the window's own.
    Private Sub ShowValues(ByVal sender As Object, ByVal e As EventArgs)
        Dim Flags As BindingFlags = BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly
        Dim Props As New List(Of PropertyInfo)
        If TypeOf MyWin Is DisplayWin.DisplayWin Then
            Props.AddRange(GetType(DisplayWin.DisplayWin).GetProperties(Flags))
        End If
        Props.AddRange(MyWin.GetType().GetProperties(Flags))
        ValuesList.Items.Clear()
        For Each Prop As PropertyInfo In Props
            ValuesList.Items.Add(Prop.Name & " = " & Describe(Prop.GetValue(MyWin, Nothing)))
        Next
    End Sub

    Private Sub EditChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim Box As TextBox = CType(sender, TextBox)
        Dim Prop As PropertyInfo = MyWin.GetType().GetProperty(CStr(Box.Tag))
        Prop.SetValue(MyWin, ToType(Box.Text, Prop.PropertyType), Nothing)
    End Sub

    Private Sub RaiseClicked(ByVal sender As Object, ByVal e As EventArgs)
        Dim Ev As EventInfo = CType(CType(sender, Button).Tag, EventInfo)
        Dim Pars() As ParameterInfo = Ev.EventHandlerType.GetMethod("Invoke").GetParameters()
        Dim Typed() As String = Split(ArgsBox.Text, ",")
        Dim Values(Pars.Length - 1) As Object
        Dim NextTyped As Integer = 0
        For i As Integer = 0 To Pars.Length - 1
            If Pars(i).ParameterType Is GetType(Object) Then
                Values(i) = MyWin
            Else
                Dim Text As String = ""
                If NextTyped < Typed.Length Then Text = Trim(Typed(NextTyped))
                NextTyped += 1
                Values(i) = ToType(Text, Pars(i).ParameterType)
            End If
        Next
        Dim Parts As New List(Of String)
        For Each Value As Object In Values
            If Value Is MyWin Then Parts.Add("sender") Else Parts.Add(Quote(Value))
        Next
        CallsList.Items.Add("raised " & Ev.Name & "(" & String.Join(", ", Parts.ToArray()) & ")")
        'VB keeps the handlers of Event X in the hidden field XEvent.
        Dim Handlers As [Delegate] = CType(MyWin.GetType().GetField(Ev.Name & "Event", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(MyWin), [Delegate])
        Try
            If Handlers IsNot Nothing Then Handlers.DynamicInvoke(Values)
        Catch ex As TargetInvocationException
            CallsList.Items.Add("error in handler of " & Ev.Name & ": " & ex.InnerException.Message)
        End Try
    End Sub

    'Typed text as the given type; empty or unconvertible text gives the type's empty value.
    Private Function ToType(ByVal Text As String, ByVal Target As Type) As Object
        Try
            If Text <> "" Then Return CTypeDynamic(Text, Target)
        Catch ex As Exception
        End Try
        If Target Is GetType(String) Then Return ""
        If Target.IsValueType Then Return Activator.CreateInstance(Target)
        Return Nothing
    End Function

    Private Function Quote(ByVal Value As Object) As String
        If TypeOf Value Is String Then Return """" & CStr(Value) & """"
        Return Describe(Value)
    End Function

    'A value as text; arrays list their elements and records (CollectionInfo) their fields.
    Private Function Describe(ByVal Value As Object) As String
        If Value Is Nothing Then Return ""
        If TypeOf Value Is String OrElse TypeOf Value Is Decimal OrElse TypeOf Value Is [Enum] OrElse Value.GetType().IsPrimitive Then
            Return Value.ToString()
        End If
        Dim Parts As New List(Of String)
        If TypeOf Value Is Array Then
            For Each Item As Object In CType(Value, Array)
                Parts.Add(Describe(Item))
            Next
            Return "[" & String.Join(", ", Parts.ToArray()) & "]"
        End If
        For Each Field As FieldInfo In Value.GetType().GetFields(BindingFlags.Public Or BindingFlags.Instance)
            Parts.Add(Field.Name & "=" & Describe(Field.GetValue(Value)))
        Next
        Return "{" & String.Join("; ", Parts.ToArray()) & "}"
    End Function
End Class
