Imports System.Reflection

''' <summary>
''' Runs every test on one thread with a message loop, as the program runs, with the Table shown;
''' answers the dialogs the game opens and records what they said; and places cards for a test.
''' </summary>
Friend Module TableHelpers

    Private Pump As Control
    Private Placed As New List(Of Short)

    ' How the dialogs are answered, the text typed into an input box, and what each one said.
    Friend Answer As DialogResult
    Friend Typed As String
    Friend Seen As New List(Of String)

    Friend ReadOnly Property TheTable As Table
        Get
            Return Rummy500.My.Forms.Table
        End Get
    End Property

    ''' <summary>
    ''' Runs Work on the UI thread with the Table loaded, the game at full speed and every dialog
    ''' answered Yes unless the test says otherwise.
    ''' </summary>
    Friend Sub OnTable(ByVal Work As Action)
        If Pump Is Nothing Then
            Dim Ready As New Threading.ManualResetEvent(False)
            Dim UiThread As New Threading.Thread(
                Sub()
                    Pump = New Control()
                    Pump.CreateControl()
                    Dim Answerer As New Timer With {.Interval = 50, .Enabled = True}
                    AddHandler Answerer.Tick, AddressOf AnswerDialogs
                    Ready.Set()
                    Application.Run()
                End Sub)
            UiThread.IsBackground = True
            UiThread.SetApartmentState(Threading.ApartmentState.STA)
            UiThread.Start()
            Ready.WaitOne()
        End If
        Pump.Invoke(
            Sub()
                Rummy500.My.Settings.Speed = 0
                If Not TheTable.Visible Then TheTable.Show()
                Answer = DialogResult.Yes
                Seen.Clear()
                Placed.Clear()
                Work()
            End Sub)
    End Sub

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each F As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If F.Modal Then
                ' A message box draws its text itself; other forms show it in their controls.
                Dim Said As FieldInfo = F.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Seen.Add(F.Text & ": " & If(Said IsNot Nothing, Said.GetValue(F),
                                            String.Join(" ", F.Controls.Cast(Of Control)().Select(Function(C) C.Text))))
                For Each Box As TextBox In F.Controls.OfType(Of TextBox)()
                    Box.Text = Typed
                Next
                F.DialogResult = Answer
            End If
        Next
    End Sub

    Friend Function SeenAny(ByVal Part As String) As Boolean
        Return Seen.Any(Function(S) S.Contains(Part))
    End Function

    ''' <summary>
    ''' Starts a new game, dealing again until the robot has dealt, so that nothing has been played
    ''' and the player moves first.
    ''' </summary>
    Friend Sub NewGamePlayerFirst()
        Do
            GameStarted = False
            TheTable.NewGameToolStripMenuItem1.PerformClick()
        Loop While PlayerDeals
    End Sub

    ''' <summary>
    ''' Moves each card to Where, trading places with a card there that the test has not placed.
    ''' </summary>
    Friend Sub Arrange(ByVal Where As CardPosition, ParamArray Wanted() As Short)
        Placed.AddRange(Wanted)
        For Each W As Short In Wanted
            If Cards(W).Position <> Where Then
                Swap(W, Enumerable.Range(1, 52).First(Function(N) Cards(N).Position = Where AndAlso Not Placed.Contains(CShort(N))))
            End If
        Next W
        SortSouth()
        SortNorth()
    End Sub

    Private Sub Swap(ByVal A As Short, ByVal B As Short)
        Dim Position As CardPosition = Cards(A).Position
        Dim Row As Short = Cards(A).PosInRowDiscard
        Cards(A).Position = Cards(B).Position
        Cards(A).PosInRowDiscard = Cards(B).PosInRowDiscard
        Cards(B).Position = Position
        Cards(B).PosInRowDiscard = Row
        For Each C As Short In New Short() {A, B}
            If Cards(C).Position = CardPosition.InDiscard Then
                HandDiscards(Cards(C).PosInRowDiscard).CardNumber = C
                HandDiscards(Cards(C).PosInRowDiscard).TheSuit = Cards(C).Suit
                HandDiscards(Cards(C).PosInRowDiscard).TheValue = Cards(C).Value
            End If
        Next C
    End Sub

    ''' <summary>A click on one of the player's cards, on the stock or on the discard pile.</summary>
    Friend Sub ClickCard(ByVal N As Short)
        TheTable.card_Mousedown(TheCards(N), Nothing)
    End Sub

    Friend Function AnyCardAt(ByVal Where As CardPosition) As Short
        Return Enumerable.Range(1, 52).First(Function(N) Cards(N).Position = Where)
    End Function

    ''' <summary>A click on one of the Table's labels that serve as buttons.</summary>
    Friend Sub ClickOn(ByVal Handler As String)
        GetType(Table).GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(TheTable, New Object() {TheTable, EventArgs.Empty})
    End Sub

End Module
