' Generates random names and leader personalities for races by rolling dice against fixed letter
' lists. GenerateRaceName picks one of eight consonant/vowel shapes with a d100 roll, while
' AlienName builds a name letter by letter from a pattern of letter-class codes. createPersonality
' draws a name from AlienName, rolls six stats, then two positive traits and one negative trait.
' RollPosTrait and RollNegTrait both change modifiers on the shared _personality record, so
' createPersonality must create that record first and store the positive traits before the
' negative roll, which reads them to skip conflicting results.
Imports AICore_Data
Imports AICore_General
Imports AICore_General.aiGlobals

Public Class aiRaceGeneration
#Region "Language Variables"

    ''' <summary>
    ''' Each list is split on commas, and the entry counts (21 consonants, 6 vowels, 26 letters) set
    ''' the die sizes used to index them; Y appears in both the consonant and vowel lists.
    ''' </summary>
    Private Const Consonants As String = "B,C,D,F,G,H,J,K,L,M,N,P,Q,R,S,T,V,W,X,Y,Z"
    Private Const Vowels As String = "A,E,I,O,U,Y"

    ''' <summary>
    ''' Consonants grouped by place of articulation for AlienName's B, L, A, P, E and G codes.
    ''' AlienName hard-codes die sizes of 3, 2, 7, 2, 3 and 1 to match these lists, so adding or
    ''' removing a letter here means changing the matching die size there.
    ''' </summary>
    Private Const Bilabial As String = "P,B,M"
    Private Const Labiodental As String = "F,V"
    Private Const Alveolar As String = "T,D,N,R,S,Z,L"
    Private Const Palatal As String = "C,J"
    Private Const Velar As String = "K,G,X"
    Private Const Glottal As String = "H"

    Private Const Alphabet As String = "A,E,I,O,U,B,C,D,F,G,H,J,K,L,M,N,P,Q,R,S,T,V,W,X,Y,Z"

#End Region

#Region "Variables - Internal"

    'Personality variables
    Private Shared _personality As personality

    Private Shared _dictPers As Dictionary(Of Integer, personality)

    Public Shared oData As aiDBFunctions
#End Region

#Region "Structures"
    Public Structure raceLanguage
        Public phoneme As List(Of String)

        Public schemePossessive As Integer
        Public schemePlural As Integer
        Public schemeSentenceOrder As Integer
        Public schemeConjugation As Integer
    End Structure
#End Region

#Region "Properties - Public"

    ''' <summary>
    ''' Returns the personality most recently built by createPersonality.
    ''' </summary>
    Public Shared ReadOnly Property propPersonality As personality
        Get
            Return _personality
        End Get
    End Property

    Public ReadOnly Property RaceInfo As structRace
        Get
            Return uRace
        End Get
    End Property

#End Region

#Region "Methods - Public"

    ''' <summary>
    ''' A d100 roll picks the name shape: 1-20 CVC, 21-40 CVCCVC, 41-50 CVCVC, 51-60 CVCV, 61-70
    ''' CVCCV, 71-80 VCVC, 81-90 VCCVC, 91-100 VCCV. For example, a roll of 35 yields six letters
    ''' such as "BAKTOR". The letters stay upper case because no case conversion is applied, unlike
    ''' AlienName. A roll outside 1 to 100 matches no case and returns an empty string.
    ''' </summary>
    Public Shared Function GenerateRaceName() As String
        Dim objDice As New aiDice
        Dim strName As String = ""
        Dim roll As Integer
        Dim arrCWord(21) As Object
        Dim arrVWord(6) As Object

        ' Split replaces the pre-sized arrays, so their Count comes from the constants (21 and 6),
        ' not from the declared bounds.
        arrCWord = Split(Consonants, ",")
        arrVWord = Split(Vowels, ",")

        ' One dice object is reused throughout: first as a d100 for the shape, then resized before
        ' each letter.
        objDice.DieSides = 100
        objDice.NumberDice = 1

        roll = objDice.Roll

        Dim iCP As Integer
        Dim iVP As Integer

        Select Case roll
            Case 1 To 20
                objDice.DieSides = arrCWord.Count
                ' The minus one turns a die result of 1 to N into a zero-based array index.
                iCP = objDice.Roll - 1
                strName = arrCWord(iCP)

                objDice.DieSides = arrVWord.Count
                iVP = objDice.Roll - 1
                strName &= arrVWord(iVP)

                objDice.DieSides = arrCWord.Count
                iCP = objDice.Roll - 1
                strName &= arrCWord(iCP)
            Case 21 To 40
                objDice.DieSides = arrCWord.Count
                iCP = objDice.Roll - 1
                strName = arrCWord(iCP)

                objDice.DieSides = arrVWord.Count
                iVP = objDice.Roll - 1
                strName &= arrVWord(iVP)

                objDice.DieSides = arrCWord.Count
                iCP = objDice.Roll - 1
                strName &= arrCWord(iCP)

                objDice.DieSides = arrCWord.Count
                iCP = objDice.Roll - 1
                strName &= arrCWord(iCP)

                objDice.DieSides = arrVWord.Count
                iVP = objDice.Roll - 1
                strName &= arrVWord(iVP)

                objDice.DieSides = arrCWord.Count
                iCP = objDice.Roll - 1
                strName &= arrCWord(iCP)
            Case 41 To 50
                objDice.DieSides = arrCWord.Count
                iCP = objDice.Roll - 1
                strName = arrCWord(iCP)

                objDice.DieSides = arrVWord.Count
                iVP = objDice.Roll - 1
                strName &= arrVWord(iVP)

                objDice.DieSides = arrCWord.Count
                iCP = objDice.Roll - 1
                strName &= arrCWord(iCP)

                objDice.DieSides = arrVWord.Count
                iVP = objDice.Roll - 1
                strName &= arrVWord(iVP)

                objDice.DieSides = arrCWord.Count
                iCP = objDice.Roll - 1
                strName &= arrCWord(iCP)
            Case 51 To 60
                objDice.DieSides = arrCWord.Count
                iCP = objDice.Roll - 1
                strName = arrCWord(iCP)

                objDice.DieSides = arrVWord.Count
                iVP = objDice.Roll - 1
                strName &= arrVWord(iVP)

                objDice.DieSides = arrCWord.Count
                iCP = objDice.Roll - 1
                strName &= arrCWord(iCP)

                objDice.DieSides = arrVWord.Count
                iVP = objDice.Roll - 1
                strName &= arrVWord(iVP)
            Case 61 To 70
                objDice.DieSides = arrCWord.Count
                iCP = objDice.Roll - 1
                strName = arrCWord(iCP)

                objDice.DieSides = arrVWord.Count
                iVP = objDice.Roll - 1
                strName &= arrVWord(iVP)

                objDice.DieSides = arrCWord.Count
                iCP = objDice.Roll - 1
                strName &= arrCWord(iCP)

                objDice.DieSides = arrCWord.Count
                iCP = objDice.Roll - 1
                strName &= arrCWord(iCP)

                objDice.DieSides = arrVWord.Count
                iVP = objDice.Roll - 1
                strName &= arrVWord(iVP)
            Case 71 To 80
                objDice.DieSides = arrVWord.Count
                iVP = objDice.Roll - 1
                strName = arrVWord(iVP)

                objDice.DieSides = arrCWord.Count
                iCP = objDice.Roll - 1
                strName &= arrCWord(iCP)

                objDice.DieSides = arrVWord.Count
                iVP = objDice.Roll - 1
                strName &= arrVWord(iVP)

                objDice.DieSides = arrCWord.Count
                iCP = objDice.Roll - 1
                strName &= arrCWord(iCP)
            Case 81 To 90
                objDice.DieSides = arrVWord.Count
                iVP = objDice.Roll - 1
                strName = arrVWord(iVP)

                objDice.DieSides = arrCWord.Count
                iCP = objDice.Roll - 1
                strName &= arrCWord(iCP)

                objDice.DieSides = arrCWord.Count
                iCP = objDice.Roll - 1
                strName &= arrCWord(iCP)

                objDice.DieSides = arrVWord.Count
                iVP = objDice.Roll - 1
                strName &= arrVWord(iVP)

                objDice.DieSides = arrCWord.Count
                iCP = objDice.Roll - 1
                strName &= arrCWord(iCP)
            Case 91 To 100
                objDice.DieSides = arrVWord.Count
                iVP = objDice.Roll - 1
                strName = arrVWord(iVP)

                objDice.DieSides = arrCWord.Count
                iCP = objDice.Roll - 1
                strName &= arrCWord(iCP)

                objDice.DieSides = arrCWord.Count
                iCP = objDice.Roll - 1
                strName &= arrCWord(iCP)

                objDice.DieSides = arrVWord.Count
                iVP = objDice.Roll - 1
                strName &= arrVWord(iVP)
        End Select
        Return strName
    End Function

    ''' <summary>
    ''' Each pattern character selects a letter class: V vowel, B bilabial, L labiodental, A
    ''' alveolar, P palatal, E velar, G glottal, C any consonant, X any letter, and # a digit from 0
    ''' to 9. A space, an apostrophe or a hyphen is copied as it is, and any other character is
    ''' dropped. For example, "BVBLVA" might give P, A, M, F, E, T, which becomes "Pamfet".
    ''' </summary>
    Public Shared Function AlienName(pattern As String)
        Dim arrVowel(6) As String
        Dim arrBilabial(3) As String
        Dim arrLabiodental(2) As String
        Dim arrAlveolar(7) As String
        Dim arrPalatal(2) As String
        Dim arrVelar(3) As String
        Dim arrGlottal(1) As String
        Dim arrSyllInitC(21) As String
        Dim arrAlphabet(26) As String

        arrVowel = Split(Vowels, ",")
        arrBilabial = Split(Bilabial, ",")
        arrLabiodental = Split(Labiodental, ",")
        arrAlveolar = Split(Alveolar, ",")
        arrPalatal = Split(Palatal, ",")
        arrVelar = Split(Velar, ",")
        arrGlottal = Split(Glottal, ",")
        arrSyllInitC = Split(Consonants, ",")
        arrAlphabet = Split(Alphabet, ",")

        ' DieSides is set again before every roll, so the constructor's starting size only matters
        ' until the first code is read.
        Dim oD As New aiDice(10, 1, 0)
        Dim index As Integer
        Dim sReturn As String = ""

        'if a pattern hasn't been provided set it to a default value
        If pattern = "" Then
            pattern = "BVBLVA"
        End If

        For x As Integer = 0 To pattern.Length - 1
            Select Case pattern(x)
                Case "V"c
                    ' Each die size must equal the length of the list it indexes, otherwise the
                    ' index either misses letters or runs past the end.
                    oD.DieSides = 6
                    index = oD.Roll - 1

                    sReturn &= arrVowel(index)
                Case "B"c
                    oD.DieSides = 3
                    index = oD.Roll - 1

                    sReturn &= arrBilabial(index)
                Case "L"c
                    oD.DieSides = 2
                    index = oD.Roll - 1

                    sReturn &= arrLabiodental(index)
                Case "A"c
                    oD.DieSides = 7
                    index = oD.Roll - 1

                    sReturn &= arrAlveolar(index)
                Case "P"c
                    oD.DieSides = 2
                    index = oD.Roll - 1

                    sReturn &= arrPalatal(index)
                Case "E"c
                    oD.DieSides = 3
                    index = oD.Roll - 1

                    sReturn &= arrVelar(index)
                Case "G"c
                    ' A one-sided die always gives index 0, so G always yields "H".
                    oD.DieSides = 1
                    index = oD.Roll - 1

                    sReturn &= arrGlottal(index)
                Case " "c
                    sReturn &= " "
                Case "'"c
                    sReturn &= "'"
                Case "#"c
                    oD.DieSides = 10
                    ' The roll minus one is a digit from 0 to 9, which & converts to text.
                    sReturn &= oD.Roll - 1
                Case "-"c
                    sReturn &= "-"
                Case "C"c
                    oD.DieSides = 21
                    index = oD.Roll - 1

                    sReturn &= arrSyllInitC(index)
                Case "X"c
                    ' X draws from all 26 letters, vowels included.
                    oD.DieSides = 26
                    index = oD.Roll - 1

                    sReturn &= arrAlphabet(index)
            End Select
        Next

        ' ProperCase upper-cases the first letter of each space-separated word and lower-cases the
        ' rest, so "BV BV" might give "Pa Mo".
        sReturn = StrConv(sReturn, VbStrConv.ProperCase)
        Return sReturn
    End Function

    Public Shared Sub createPersonality(Optional pattern As String = "BVBLVA")
        ' AlienName generates a word based on the pattern string (BVBLVA default)
        Dim sName As String = AlienName(pattern)

        ' Six independent d100 rolls form the base stats.
        Dim iWill As Integer = oD100.Roll
        Dim iArrogance As Integer = oD100.Roll
        Dim iAggressiveness As Integer = oD100.Roll
        Dim iXenophobia As Integer = oD100.Roll
        Dim iInt As Integer = oD100.Roll
        Dim iStr As Integer = oD100.Roll

        ' Each leader starts from a clean record, so no modifier of the previous one carries over.
        _personality = New personality
        With _personality
            .name = sName
            .willpower = iWill
            .arrogance = iArrogance
            .aggressiveness = iAggressiveness
            .xenophobia = iXenophobia
            .intelligence = iInt
            .strength = iStr

        End With

        ' The default age of 30 is set before the trait rolls so that Youth (20), Old Aged (40) or
        ' Elderly (50) can override it.
        _personality.alive = True
        _personality.age = 30

        ' All three trait rolls are made up front, although the second positive roll and the
        ' negative roll may be replaced by rerolls below.
        Dim iPos As Integer = oD100.Roll
        Dim iPos2 As Integer = oD100.Roll
        Dim iNeg As Integer = oD100.Roll

        Dim sPos As String = RollPosTrait(iPos)
        Dim sPos2 As String = RollPosTrait(iPos2)

        ' Only a duplicated Youth or Loyal is rerolled, and repeating those assignments changes
        ' nothing. Any other duplicate is kept and its modifiers apply twice; for example, two
        ' Fiscal Genius results give incomeMod +10.
        If sPos2 = sPos And (sPos = "Youth" Or sPos = "Loyal") Then
            Do Until sPos2 <> sPos
                iPos2 = oD100.Roll
                sPos2 = RollPosTrait(iPos2)
            Loop
        End If

        ' The positive traits must be stored before RollNegTrait runs, because it checks them to
        ' reject conflicting negatives.
        _personality.positiveTrait1 = sPos
        _personality.positiveTrait2 = sPos2

        Dim sNeg As String = RollNegTrait(iNeg)

        With _personality
            .negativeTrait = sNeg
        End With

        _personality.birthDate = dtGameTime

        ' The key is the current count plus one, which stays unique only while entries are added
        ' this way and none are removed; Dictionary.Add throws on a key that already exists.
        Dim iPers As Integer = dictPersonality.Count + 1
        dictPersonality.Add(iPers, _personality)
    End Sub

    ''' <summary>
    ''' Maps a 1-100 roll to one of eleven traits (55-64 covers ten values, every other band nine)
    ''' and applies that trait's modifiers to _personality at once. Because of that, _personality
    ''' must already exist when this is called. For example, a roll of 60 gives "General" and adds 1
    ''' to both attackMod and defenseMod. A roll outside 1 to 100 returns an empty string and
    ''' changes nothing.
    ''' </summary>
    Public Shared Function RollPosTrait(iRoll As Integer) As String
        Dim sPos As String = ""

        Select Case iRoll
            Case 1 To 9
                ' initMod goes down for the tactical bonus, matching Tactical Ineptitude, which
                ' adds 1.
                _personality.initMod -= 1

                sPos = "Tactical Genius"
            Case 10 To 18
                sPos = "Strategic Genius"
            Case 19 To 27
                sPos = "EW Genius"
            Case 28 To 36
                _personality.incomeMod += 5

                sPos = "Fiscal Genius"
            Case 37 To 45
                _personality.rpBonus += 5

                sPos = "Research Genius"
            Case 46 To 54
                _personality.espionageMod += 5

                sPos = "Espionage Genius"
            Case 55 To 64
                _personality.attackMod += 1
                _personality.defenseMod += 1

                sPos = "General"
            Case 65 To 73
                _personality.rpBonus += 2
                _personality.jumpMod -= 2

                sPos = "Intuitive Mathematician"
            Case 74 To 82
                ' Age is set outright rather than adjusted, replacing the default of 30.
                _personality.age = 20

                sPos = "Youth"
            Case 83 To 91
                _personality.costMod -= 5

                sPos = "Logistic Expert"
            Case 92 To 100
                ' Loyalty is assigned rather than added, so repeated Loyal results cannot push it
                ' past 75.
                _personality.loyalty = 75

                sPos = "Loyal"

        End Select

        Return sPos
    End Function

    ''' <summary>
    ''' Maps a 1-100 roll to a negative trait and applies its modifiers. When the result conflicts
    ''' with a stored positive trait, it calls itself with a fresh oD100 roll. Youth blocks Old Aged
    ''' and Elderly, while Logistic Expert, Espionage Genius, Research Genius, Tactical Genius and
    ''' Loyal each block their opposite. The bands 46-73 and 83-91 never conflict, so each reroll
    ''' has a chance to end the recursion. For example, with Research Genius and Youth stored, a
    ''' roll of 40 and then a roll of 5 are both rerolled, and a roll of 50 finally gives
    ''' G-Intolerance.
    ''' </summary>
    Public Shared Function RollNegTrait(iRoll As Integer) As String
        Dim sNeg As String = ""

        Select Case iRoll
            Case 1 To 9
                If _personality.positiveTrait1 = "Youth" Or _personality.positiveTrait2 = "Youth" Then
                    ' A conflicting result returns the reroll's trait directly, so it neither
                    ' changes age nor adds "Old Aged".
                    Return RollNegTrait(oD100.Roll)
                End If

                ' Age 40 replaces the default of 30; Youth never reaches this point because of the
                ' check above.
                _personality.age = 40

                sNeg = "Old Aged"
            Case 10 To 18
                If _personality.positiveTrait1 = "Youth" Or _personality.positiveTrait2 = "Youth" Then
                    Return RollNegTrait(oD100.Roll)
                End If

                _personality.age = 50

                sNeg = "Elderly"
            Case 19 To 27
                If _personality.positiveTrait1 = "Logistic Expert" Or _personality.positiveTrait2 = "Logistic Expert" Then
                    sNeg = RollNegTrait(oD100.Roll)
                Else
                    _personality.costMod += 5

                    sNeg = "Lavish Spender"
                End If
            Case 28 To 36
                If _personality.positiveTrait1 = "Espionage Genius" Or _personality.positiveTrait2 = "Espionage Genius" Then
                    sNeg = RollNegTrait(oD100.Roll)
                Else
                    _personality.espionageMod -= 5

                    sNeg = "Security Leak"
                End If
            Case 37 To 45
                If _personality.positiveTrait1 = "Research Genius" Or _personality.positiveTrait2 = "Research Genius" Then
                    sNeg = RollNegTrait(oD100.Roll)
                Else
                    _personality.rpBonus -= 5

                    sNeg = "Absent Minded"
                End If
            Case 46 To 54
                sNeg = "G-Intolerance"
            Case 55 To 64
                sNeg = "Combat Paralysis"
            Case 65 To 73
                ' Incompetence spreads small penalties across research, combat and cost instead of
                ' one large one.
                _personality.rpBonus -= 1
                _personality.attackMod -= 1
                _personality.defenseMod -= 1
                _personality.costMod += 1

                sNeg = "Incompetence"
            Case 74 To 82
                If _personality.positiveTrait1 = "Tactical Genius" Or _personality.positiveTrait2 = "Tactical Genius" Then
                    sNeg = RollNegTrait(oD100.Roll)
                Else
                    _personality.initMod += 1

                    sNeg = "Tactical Ineptitude"
                End If
            Case 83 To 91
                ' xpRate is assigned, not multiplied, so it is 0.95 whatever value it had before.
                _personality.xpRate = 0.95

                sNeg = "Slow Learner"
            Case 92 To 100
                If _personality.positiveTrait1 = "Loyal" Or _personality.positiveTrait2 = "Loyal" Then
                    sNeg = RollNegTrait(oD100.Roll)
                Else
                    ' Setting loyalty to 25 cannot clash with Loyal's 75, because the check above
                    ' rerolls whenever Loyal is present.
                    _personality.loyalty = 25

                    sNeg = "Agitator"
                End If
            ' A roll outside 1 to 100 returns an empty trait with no modifiers applied.
            Case Else

        End Select

        Return sNeg
    End Function

#End Region

End Class
