Option Strict Off
''' <summary>
''' Late-bound helpers of the quiz: list box items are read as Object and joined as text.
''' </summary>
Module OptionStrictOff
    ''' <summary>
    ''' Appends the items of lstAnswer to strAnswer, joined with "|", in list order. An empty list
    ''' leaves strAnswer as it was.
    ''' </summary>
    Friend Function StringAnswerBuild(ByVal strAnswer As String, ByVal lstAnswer As ListBox) As String
        Dim objItem As Object
        For Each objItem In lstAnswer.Items
            If strAnswer.Length > 0 Then strAnswer = strAnswer & "|"
            strAnswer = strAnswer & objItem
        Next
        Return strAnswer
    End Function

    ''' <summary>
    ''' The correct order the same way, from the list of sequence numbers, e.g. "1|2|3".
    ''' </summary>
    Friend Function StringCorAnswerBuild(ByVal strCorAnswer As String, ByVal lstCorAnswer As ListBox) As String
        Return StringAnswerBuild(strCorAnswer, lstCorAnswer)
    End Function
End Module
