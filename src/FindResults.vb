''' <summary>
''' Holds the settings for one find on a RichTextBox: the search text, the whole-word, match-case
''' and reverse flags, a position, and flags for closing and finding next, each read and written
''' through get/set pairs. getOptions combines the three search flags into one RichTextBoxFinds
''' value that can be passed straight to a RichTextBox search.
''' </summary>
Public Class FindResults
    Private mFindString As String
    Private mOptWhole As Boolean
    Private mOptCase As Boolean
    Private mOptReverse As Boolean
    Private optClose As Boolean = False
    Private optFindNext As Boolean = False
    ''' <summary>
    ''' Starts at 1, and getPosition never returns anything lower.
    ''' </summary>
    Private position As Integer = 1
    Private mRtfBox As RichTextBox

    Public Sub New()

    End Sub

    Public Sub New(ByVal rtfbox As RichTextBox, ByVal findstring As String, ByVal optwhole As Boolean, ByVal optcase As Boolean, ByVal optreverse As Boolean)
        mFindString = findstring
        mOptCase = optcase
        mOptReverse = optreverse
        mOptWhole = optwhole
        mRtfBox = rtfbox
    End Sub

    Public Function getFindString() As String
        Return mFindString
    End Function
    Public Function getOptWhole() As Boolean
        Return mOptWhole
    End Function
    Public Function getOptCase() As Boolean
        Return mOptCase
    End Function
    Public Function getOptReverse() As Boolean
        Return mOptReverse
    End Function
    Public Function getOptFindNext() As Boolean
        Return optFindNext
    End Function
    Public Function getOptClose() As Boolean
        Return optClose
    End Function
    Public Function getPosition() As Integer
        ' A value below 1 from setPosition is raised to 1 and stored here when read, so zero and
        ' negative positions read back as 1.
        If position < 1 Then position = 1
        Return position
    End Function

    Public Function getOptions() As RichTextBoxFinds
        ' Each flag is a separate bit, so adding them works like Or; match case plus whole word
        ' gives 4 + 2 = 6, and no flags gives 0.
        Return IIf(mOptCase, RichTextBoxFinds.MatchCase, 0) + IIf(mOptReverse, RichTextBoxFinds.Reverse, 0) + IIf(mOptWhole, RichTextBoxFinds.WholeWord, 0)
    End Function

    Public Function getRTF() As RichTextBox
        Return mRtfBox
    End Function

    Public Sub setFindString(ByVal findstring As String)
        mFindString = findstring
    End Sub
    Public Sub setOptCase(ByVal opt As Boolean)
        mOptCase = opt
    End Sub
    Public Sub setOptWhole(ByVal opt As Boolean)
        mOptWhole = opt
    End Sub
    Public Sub setOptReverse(ByVal opt As Boolean)
        mOptReverse = opt
    End Sub
    Public Sub setOptFindNext(ByVal opt As Boolean)
        optFindNext = opt
    End Sub
    Public Sub setOptClose(ByVal opt As Boolean)
        optClose = opt
    End Sub
    Public Sub setPosition(ByVal p As Integer)
        position = p
    End Sub
    Public Sub setRTF(ByVal rtf As RichTextBox)
        mRtfBox = rtf
    End Sub

End Class
