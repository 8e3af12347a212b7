<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The data layer's builders and graders, run on the sample exam through the Jet stand-in.
''' </summary>
Public Class DaltaTiaTests

    <Fact>
    Public Sub CreateNewPretest_TakesEveryPretestQuestionInSequence()
        OpenExam()
        DaltaTia.CreateNewPretest()
        ' Rows gives each row as its columns joined by "|", so "9|3" is question 9 of category 3.
        ' The pretest must hold exactly questions 9 to 11 for user 1, all from category 3.
        Assert.Equal(New List(Of String) From {"9|3", "10|3", "11|3"}, Rows("SELECT QuestionID, CatCode FROM User_Selection_Pretest WHERE User_ID=1 ORDER BY QuestionID"))
        ' The sequence numbers run 1, 2, 3 without gaps, one per selected question.
        Assert.Equal("1,2,3", String.Join(",", Rows("SELECT SeqID FROM User_Selection_Pretest ORDER BY SeqID")))
        ' The question total matches the three rows selected.
        Assert.Equal(3, DaltaTia.intQuestTotal)
    End Sub

    <Fact>
    Public Sub CreateNewPretest_WithoutPretestCategory_TakesHalfOfEachCategory()
        OpenExam("CCNA802")
        DaltaTia.CreateNewPretest()
        Dim perCategory As List(Of String) = Rows("SELECT CatCode, COUNT(*) FROM User_Selection_Pretest GROUP BY CatCode")
        Assert.NotEmpty(perCategory)
        Dim expected As List(Of String) = New List(Of String)
        ' The expected counts come from the categories themselves. Each category with a nonzero
        ' percentage should give half of it, and a category at zero should give no rows.
        Dim dr As IDataReader = DaltaTia.GetReader(DaltaTia.APP_CONNECTION_STRING, "SELECT Qc_CatCode, Qc_Perc_Of_Questions FROM Qe_Category WHERE Qc_Perc_Of_Questions <> 0 ORDER BY Qc_CatCode")
        Do While dr.Read
            ' The backslash is integer division, so a category asking for 5 expects 2 questions.
            expected.Add(dr(0) & "|" & CInt(dr(1)) \ 2)
        Loop
        dr.Close()
        ' The comparison also relies on the grouped rows coming back in category order, as the
        ' expected list is built.
        Assert.Equal(expected, perCategory)
    End Sub

    <Fact>
    Public Sub CreateNewSimulatedExam_DrawsPercOfQuestionsFromOrdinaryCategories()
        OpenExam()
        DaltaTia.CreateNewSimulatedExam()
        ' Category 1 holds five questions and asks for four; category 2 holds three.
        Assert.Equal(New List(Of String) From {"1|1|4", "1|2|3"}, Rows("SELECT ExamNumber, CatCode, COUNT(*) FROM User_Selection_Simulated GROUP BY ExamNumber, CatCode"))
        ' Seven distinct sequence numbers for the 4 + 3 rows means no two drawn questions share a
        ' position.
        Assert.Equal("7", Sql("SELECT COUNT(DISTINCT SeqID) FROM User_Selection_Simulated"))
    End Sub

    <Fact>
    Public Sub CreateNewXXXSimulatedExam_TakesTheWholeCategoryWithChapters()
        OpenExam()
        ' Category 4 is taken as exam number 2. All three of its questions are kept with their
        ' chapter codes, and each row carries the exam number given.
        DaltaTia.CreateNewXXXSimulatedExam(4, 2)
        Assert.Equal(New List(Of String) From {"12|4|2|2", "13|4|3|2", "14|4|4|2"}, Rows("SELECT QuestionID, CatCode, ChapterCode, ExamNumber FROM User_Selection_Simulated ORDER BY QuestionID"))
    End Sub

    <Fact>
    Public Sub GradeByChapter_Simulated_CountsEachChapterAndBlankAsNotAnswered()
        OpenExam()
        DaltaTia.CreateNewXXXSimulatedExam(4, 1)
        ' Question 12 is marked correct and 13 wrong; 14 keeps a blank answer code.
        Sql("UPDATE User_Selection_Simulated SET AnswerCode='C' WHERE QuestionID=12")
        Sql("UPDATE User_Selection_Simulated SET AnswerCode='W' WHERE QuestionID=13")
        DaltaTia.blnXXXHasSimExam = True
        DaltaTia.GradeByChapter("Simulated")
        ' There is one row per chapter. Chapter 1 counts the correct answer, chapter 2 the wrong
        ' one, and chapter 3 the blank one as not answered.
        Assert.Equal(New List(Of String) From {"1|1|0|0|IP Addressing", "2|0|1|0|Firewalls", "3|0|0|1|Authentication"},
                     Rows("SELECT ChapterCode, Correct, Wrong, NotAnswered, ChapterDesc FROM Simulated_Results_By_Chapter WHERE Mode='Simulated' AND User_ID=1 ORDER BY ChapterCode"))
        ' A second grading replaces the rows rather than adding to them.
        DaltaTia.GradeByChapter("Simulated")
        Assert.Equal("3", Sql("SELECT COUNT(*) FROM Simulated_Results_By_Chapter"))
    End Sub

    <Fact>
    Public Sub GradeByChapter_Adaptive_CountsPrioritiesPerCategory()
        OpenExam()
        ' Each string is QuestionID, CatCode and Priority; every row is put in chapter 1.
        For Each row As String In {"1,1,3", "2,1,2", "3,1,1", "6,2,3"}
            Sql("INSERT INTO Adaptive_Priority(User_ID,ProductID,QuestionID,CatCode,ChapterCode,Priority) VALUES(1,'S9-101'," & row.Split(","c)(0) & "," & row.Split(","c)(1) & ",1," & row.Split(","c)(2) & ")")
        Next
        DaltaTia.GradeByChapter("Adaptive")
        ' Priorities are counted per category: 3 as correct, 2 as wrong and 1 as not answered. So
        ' category 1, with 3, 2 and 1, gives 1|1|1, and category 2, with a single 3, gives 1|0|0.
        ' ChapterCode carries the category code and ChapterDesc its description.
        Assert.Equal(New List(Of String) From {"1|1|1|1|Network Fundamentals", "2|1|0|0|Network Security"},
                     Rows("SELECT ChapterCode, Correct, Wrong, NotAnswered, ChapterDesc FROM Simulated_Results_By_Chapter WHERE Mode='Adaptive' ORDER BY ChapterCode"))
    End Sub

    <Fact>
    Public Sub CheckAllAnswerTableForNote_RendersEachQuestionType()
        OpenExam()
        ' The second argument shows the answer. With it False a fill-in question gives an empty
        ' string, and an unknown question ID gives an empty string either way.
        Assert.Contains("Network", DaltaTia.CheckAllAnswerTableForNote(1, True))        ' multiple choice
        Assert.Contains("255.255.255.0", DaltaTia.CheckAllAnswerTableForNote(4, True))  ' fill-in
        Assert.Equal("", DaltaTia.CheckAllAnswerTableForNote(4, False))                 ' fill-in, answer hidden
        Assert.Contains("Authentication verifies", DaltaTia.CheckAllAnswerTableForNote(7, True)) ' essay
        Assert.Contains("SYN-ACK", DaltaTia.CheckAllAnswerTableForNote(2, True))       ' ordered list
        Assert.Contains("Router", DaltaTia.CheckAllAnswerTableForNote(3, True))        ' tree
        Assert.Contains("SSH", DaltaTia.CheckAllAnswerTableForNote(6, True))           ' select and place
        Assert.Equal("", DaltaTia.CheckAllAnswerTableForNote(999, True))                ' unknown question
    End Sub

    <Fact>
    Public Sub BuildHTMLPrint_ListsTheSelectedQuestionsWithExplanations()
        OpenExam()
        ' Questions 1 and 8 form the adaptive selection for user 1, in categories 1 and 2.
        Sql("INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID,CatCode) VALUES(1,1,1,1)")
        Sql("INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID,CatCode) VALUES(1,2,8,2)")
        ' The builder is given a total of two questions to match the two selected rows.
        DaltaTia.intQuestTotal = 2
        Dim html As String = DaltaTia.BuildHTMLPrint(False, True, True)
        Assert.Contains("Questions for SAMPLE101", html)
        Assert.Contains("Which OSI layer is responsible", html)
        Assert.Contains("permits or denies traffic", html)
        Assert.Contains("A firewall filters traffic by rules.", html)
        ' A question outside the selection stays out of the printout.
        Assert.DoesNotContain("How many layers", html)
    End Sub

    <Fact>
    Public Sub QueryFunctions_ErrorAndEmptyResults()
        OpenExam()
        ' A statement that fails gives 0 instead of raising an error.
        Assert.Equal(0, DaltaTia.QueryFunctionInt32("SELECT NoSuchColumn FROM User_RegData", DaltaTia.APP_DALTATIA_STRING, "Scalar"))
        ' MAX over a table with no rows is NULL, which also comes back as 0.
        Assert.Equal(0, DaltaTia.QueryFunctionInt32("SELECT MAX(User_ID) FROM User_Notes", DaltaTia.APP_DALTATIA_STRING, "Scalar"))
        ' A query that finds no row gives Nothing or an empty string.
        Assert.True(String.IsNullOrEmpty(DaltaTia.QueryFunctionString("SELECT User_Name FROM User_RegData WHERE User_ID=99", DaltaTia.APP_DALTATIA_STRING, "Scalar")))
        ' Jet compares text without regard to case.
        Assert.Equal("1", Sql("SELECT User_ID FROM User_RegData WHERE User_Name='ANN'"))
    End Sub
End Class

''' <summary>
''' This test runs in its own class; with parallel runs disabled for the assembly, it never overlaps
''' the other classes that share the program's global state.
''' </summary>
Public Class DialogTests
    <Fact>
    Public Sub QueryFunctionString_ShowsTheFailingStatementAndGivesEmpty()
        OpenExam()
        ' Starting from "x" lets the assertion show that the call itself returned an empty string.
        Dim result As String = "x"
        Dim shown As List(Of String) = Dialogs.Answer(Sub() result = DaltaTia.QueryFunctionString("SELECT NoSuchColumn FROM User_RegData", DaltaTia.APP_DALTATIA_STRING, "Scalar"))
        Assert.Equal("", result)
        ' The failure is reported in exactly one message box, whose text begins with the failing
        ' statement.
        Assert.Single(shown)
        Assert.StartsWith("SELECT NoSuchColumn FROM User_RegData", shown(0))
    End Sub
End Class
