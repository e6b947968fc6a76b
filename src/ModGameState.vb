Module ModGameState
    Public Enum Players
        NoBody
        Player = 1
        Winston = 2
    End Enum
    Public Enum Suits
        Diamonds
        Clubs
        Hearts
        Spades
        NoSuit
    End Enum
    ''' <summary>
    ''' Declared in playing strength, so comparing two ranks tells which card is higher.
    ''' </summary>
    Public Enum Ranks
        Seven
        Eight
        Nine
        Jack
        Queen
        King
        Ten
        Ace
    End Enum
    ''' <summary>
    ''' Starts at 1, so slot 0 (no card) is never in the deck or in a hand.
    ''' </summary>
    Public Enum Position
        InDeck = 1
        inHandP
        inHandW
        TheTrumpCard
        CardPlayed
    End Enum
    Public Structure PlayingCard
        Public Name As String
        Public Rank As Ranks
        Public Suit As Suits
        Public Where As Position
        Public CardImage As Image
        Public Melded As Boolean
        Public NoDix, NoMarriage, NoFours, NoRuns, NoPin As Boolean
        Public SingleBZP, SingleBZW, DoubleBZP, DoubleBZW As Boolean
        Public MarriageP, MarriageW, RunP, RunW As Boolean
        Public JacksP, JacksW, QueensP, QueensW, KingsP, KingsW, AcesP, AcesW As Boolean
    End Structure

    Public Cards(64) As PlayingCard
    Public TheCards(64) As PictureBox
    Public Card As PictureBox
    Public iC As Short

    Public Trumps As Suits
    Public UpCard, StartCard, SecondCard As Short
    Public StartSuit, SecondSuit As Suits
    Public NumTricks, NumTricksP, NumTricksW, NumStock As Short
    Public Dealer, PlayingFirst As Players
    Public PlayersTurn, GameStarted, RoundOne, RoundTwo, PlayerMelding, SortingSuits As Boolean
    Public AlreadyMeldedSingleBZP, AlreadyMeldedSingleBZW, AlreadyMeldedDoubleBZP, AlreadyMeldedDoubleBZW As Boolean
    Public DelayMS As Integer
    Public CardBack As Image
    Public WinLeftP, WinLeftW As Short
    ' Index 1 is the player and index 2 is Winston.
    Public ScoreLastTrick(2), ScoreLastMeld(2), TotalTrickScores(2), TotalMeldScores(2), TotalScore(2) As Integer

    ''' <summary>
    ''' Each suit holds 16 cards, Diamonds 1-16, Clubs 17-32, Hearts 33-48, Spades 49-64, in pairs
    ''' of Seven, Eight, Nine, Jack, Queen, King, Ten, Ace.
    ''' </summary>
    Public Sub NameCards()
        For I As Short = 1 To 64
            Cards(I).Suit = CType((I - 1) \ 16, Suits)
            Cards(I).Rank = CType(((I - 1) Mod 16) \ 2, Ranks)
            Cards(I).Name = Cards(I).Rank.ToString & " of " & Cards(I).Suit.ToString
        Next
    End Sub

    ''' <summary>
    ''' The faces are named by suit letter and rank, as DJ for the jack of diamonds and S10 for the
    ''' ten of spades.
    ''' </summary>
    Public Sub GetThePicCard()
        Dim RankNames() As String = {"7", "8", "9", "J", "Q", "K", "10", "A"}
        For I As Short = 1 To 64
            Cards(I).CardImage = My.Resources.ResourceManager.GetObject(Cards(I).Suit.ToString.Substring(0, 1) & RankNames(Cards(I).Rank))
        Next
    End Sub

    ''' <summary>
    ''' Waits DelayMS milliseconds while the forms go on handling their events.
    ''' </summary>
    Public Sub PauseIt()
        Dim Watch As Stopwatch = Stopwatch.StartNew()
        Do While Watch.ElapsedMilliseconds < DelayMS
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        Loop
    End Sub

    Public Sub PlayShuffle()
        If My.Settings.Sound Then My.Computer.Audio.Play(My.Resources.Shuffle, AudioPlayMode.Background)
    End Sub

    Public Sub CardSndSlow()
        If My.Settings.Sound Then My.Computer.Audio.Play(My.Resources.CardSlide, AudioPlayMode.Background)
    End Sub

    Public Sub PlayCardDown()
        If My.Settings.Sound Then My.Computer.Audio.Play(My.Resources.CardDown, AudioPlayMode.Background)
    End Sub
End Module
