Imports System.Runtime.ExceptionServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Plays the user's part while the game's own loops wait in DoEvents: a timer answers the boxes
''' the game opens and clicks the player's cards. All forms live on one thread, as in the program.
''' </summary>
Friend Class GameDriver
    Public Answer As Func(Of String, Integer) = Function(Title) 0
    Public Meld As Action = Sub() ClickOn(My.Forms.MeldDeclarations.CmdCancel)
    Public Question As String = "Yes"
    Public NextCard As Func(Of Short) = Function() InHand(Position.inHandP)(0)
    Public StopWhen As Func(Of Boolean) = Function() False
    Public EachTick As Action = Sub()
                                End Sub
    Public ReadOnly Titles As New List(Of String)
    Public ReadOnly Questions As New List(Of String)
    Private ReadOnly Busy As New HashSet(Of String)
    Private Poster As Control
    Private Stopped As Boolean

    Private Shared ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private Shared ReadOnly UiThread As Threading.Thread = StartUiThread()

    Private Shared Function StartUiThread() As Threading.Thread
        Dim T As New Threading.Thread(Sub()
                                          For Each Job In Work.GetConsumingEnumerable()
                                              Job()
                                          Next
                                      End Sub) With {.IsBackground = True}
        T.SetApartmentState(Threading.ApartmentState.STA)
        T.Start()
        Return T
    End Function

    ''' <summary>
    ''' Runs a test's body on the forms' thread and hands its failure back.
    ''' </summary>
    Public Shared Sub OnUi(Body As Action)
        Dim Failure As ExceptionDispatchInfo = Nothing
        Dim Done As New Threading.ManualResetEventSlim()
        Work.Add(Sub()
                     Try
                         Body()
                     Catch ex As Exception
                         Failure = ExceptionDispatchInfo.Capture(ex)
                     End Try
                     Done.Set()
                 End Sub)
        If Not Done.Wait(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("the game did not come back")
        If Failure IsNot Nothing Then Failure.Throw()
    End Sub

    ''' <summary>
    ''' Opens the Table once, as New Game does, then turns speed, animation and sound down.
    ''' </summary>
    Public Shared Sub OpenTable()
        If Not My.Forms.Table.Visible Then My.Forms.Table.Show()
        My.Settings.Speed = 0
        My.Settings.Animation = False
        My.Settings.Sound = False
        DelayMS = 0
    End Sub

    ''' <summary>
    ''' Takes every card out of play, then gives the player and Winston the cards named by index,
    ''' with hearts as trumps.
    ''' </summary>
    Public Shared Sub SetHands(Player As Short(), Winston As Short())
        NameCards()
        For I As Short = 1 To 64
            Cards(I) = New PlayingCard With {.Name = Cards(I).Name, .Rank = Cards(I).Rank, .Suit = Cards(I).Suit,
                                              .CardImage = Cards(I).CardImage, .Where = Position.CardPlayed}
        Next
        For Each I In Player : Cards(I).Where = Position.inHandP : Next
        For Each I In Winston : Cards(I).Where = Position.inHandW : Next
        For Each Scores In {ScoreLastTrick, ScoreLastMeld, TotalTrickScores, TotalMeldScores, TotalScore}
            Array.Clear(Scores, 0, Scores.Length)
        Next
        Trumps = Suits.Hearts
        AlreadyMeldedSingleBZP = False
        AlreadyMeldedSingleBZW = False
        GameStarted = True
    End Sub

    Public Shared Function InHand(Where As Position) As Short()
        Return Enumerable.Range(1, 64).Where(Function(I) Cards(I).Where = Where).Select(Function(I) CShort(I)).ToArray()
    End Function

    Public Shared Sub ClickOn(Target As Object)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Starts the job and answers for the user until it comes back. Each answer is posted to run
    ''' after the tick, since a timer does not tick again while its handler waits in a dialog.
    ''' </summary>
    Public Sub Run(Job As Action)
        Poster = New Control()
        Poster.CreateControl()
        Dim Ticker As New Timer With {.Interval = 20}
        AddHandler Ticker.Tick, AddressOf Tick
        Ticker.Start()
        Try
            Job()
        Finally
            Ticker.Dispose()
            Poster.Dispose()
        End Try
    End Sub

    Private Sub Later(Kind As String, Act As Action)
        If Not Busy.Add(Kind) Then Exit Sub
        Poster.BeginInvoke(Sub()
                               Try
                                   Act()
                               Finally
                                   Busy.Remove(Kind)
                               End Try
                           End Sub)
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs)
        Later("tick", EachTick)
        Dim Asking = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(F) F.GetType.Name = "MessageBoxForm" And F.Visible)
        If Asking IsNot Nothing Then
            Later("question", Sub()
                                  Questions.Add(Asking.Text)
                                  ClickOn(Asking.Controls.Cast(Of Control).First(Function(B) B.Text.Replace("&", "") = Question))
                              End Sub)
        ElseIf My.Forms.FrmMessageBox.Visible Then
            Later("answer", Sub()
                                Titles.Add(My.Forms.FrmMessageBox.LblTitle.Text.Trim())
                                ClickOn({My.Forms.FrmMessageBox.BtnOne, My.Forms.FrmMessageBox.BtnTwo, My.Forms.FrmMessageBox.BtnThree}(Answer(Titles.Last())))
                            End Sub)
        ElseIf My.Forms.MeldDeclarations.Visible Then
            Later("meld", Meld)
        ElseIf Not Stopped AndAlso StopWhen() Then
            Stopped = True
            GameStarted = False
            PlayersTurn = False
        ElseIf PlayersTurn And GameStarted Then
            Later("play", Sub() ClickOn(TheCards(NextCard())))
        End If
    End Sub
End Class
