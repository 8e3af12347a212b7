' Outside the root namespace, so that frmQuizzer's "Imports HTMLBuilder.GlobalProcs" finds it.
Namespace Global.HTMLBuilder
    ''' <summary>
    ''' Builds the HTML pages that the quiz shows in its viewers.
    ''' </summary>
    Friend Module GlobalProcs
        ''' <summary>
        ''' A page with the explanation text, its "///image=…///" markers turned into images as the
        ''' printed questions do.
        ''' </summary>
        Friend Function HTMLBuildExplanation(ByVal strExplanation As String) As String
            Return "<html><head><title>Explanation</title></head><body><p><b>Explanation:</b></p><p>" & AldaLin.DaltaTia.Print_HTML_Maker(strExplanation) & "</p></body></html>"
        End Function
    End Module
End Namespace
