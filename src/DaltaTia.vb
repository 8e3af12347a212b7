Module DaltaTia
    Friend dAppVersion As Double
#Region " Declarations "
    ''' <summary>
    ''' Common application data is shared by all Windows users of the machine. The data, log and
    ''' DaltaTia paths are all built from it.
    ''' </summary>
    Friend APP_DATA_PATH As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\MelleVio\DaltaTia"
    Friend strSubCatDescription As String = ""
    Friend strFormTitle As String  'cooking: assign the form title of the calling form to this variable to be displayed on frmMain
    Friend bSimShowAnswers As Boolean
    Friend bSimShowExplanation As Boolean
    Friend bSimShowScenario As Boolean
    Friend bFromMain As Boolean
    Friend strErrorCustomError As String
    ''' <summary>
    ''' The True argument lets the machine user's own overrides of the en-US settings apply to this
    ''' provider.
    ''' </summary>
    Private CurrentIFormat As IFormatProvider = New System.Globalization.CultureInfo("en-US", True)
    ''' <summary>
    ''' One HelpProvider and one ToolTip live here at module level, so help text and tips attached
    ''' to controls from different forms are held by these same two components.
    ''' </summary>
    Friend hpControl As New HelpProvider
    Friend tpToolTip As New ToolTip
    Friend strCatDescription As String = ""
    Friend strFullSQL As String
    Friend dsExam As New DataSet
    Friend dsSuper As New DataSet
    Friend dsReview As New DataSet
    Friend bfrmMainIsLoaded As Boolean
    ''' <summary>
    ''' Set when a window closes itself to open the next one, so its closing does not end the program.
    ''' </summary>
    Friend bClosedFromSelection As Boolean
    Friend bShowAllNotes As Boolean
    ''' <summary>
    ''' False converts to 0 for a Short, so both counters start at zero.
    ''' </summary>
    Friend intAHCount As Short = False
    Friend intPosQID As Short = False
    ''' <summary>
    ''' Declares 13 slots, indexes 0 to 12. GetSatExamTime writes one timing rule value into each
    ''' slot in read order, so a 14th 'S' rule overflows the array.
    ''' </summary>
    Friend TimeValues(12) As Integer
    Friend gExamID As Integer
    Friend bGradePretest As Boolean = False
    Friend bReviewMode As Boolean = False
    Friend blnFirstSAQ As Boolean = True
    ''' <summary>
    ''' Written into every row that the exam builders insert, and used as the User_ID filter when
    ''' GradeByChapter clears and writes results.
    ''' </summary>
    Friend intCurrentUserID As Integer
    Friend intTotalSecs As Short
    Friend bFontSize As Integer = 12
    Friend bFontName As String = "Arial"
    Friend bPassMark As Integer
    Friend bTimeAllottedMts As String = ""
    Friend intNoteID As Integer
    Friend bNoteByQID As Boolean
    Friend bNoteMode As Boolean = False
    Friend intFontSize As Integer = 12
    ''' <summary>
    ''' Declares 21 slots, indexes 0 to 20.
    ''' </summary>
    Friend ArrCatScores(20) As Double
    Friend ArrCatScoresIndex As Double
    Friend SumCatScores As Double
    ''' <summary>
    ''' Both arrays start with twelve empty strings, indexes 0 to 11.
    ''' </summary>
    Friend strArrayStartInfo() As String = {"", "", "", "", "", "", "", "", "", "", "", ""}
    Friend strArrayStopInfo() As String = {"", "", "", "", "", "", "", "", "", "", "", ""}
    Friend strhyphen As String = "-"
    Friend strStatus As String
    Friend strWriteLine As String
    Friend LQ As Boolean
    Friend LowerDif As Boolean
    Friend HigherDif As Boolean
    Friend strUpdateLink As String
    Friend Page As String
    Friend strFontSelected As String
    Friend strExplanation As String
    ''' <summary>
    ''' Serves as the comparison value for DBNull checks: AreSameType compares field values against
    ''' it, and BuildHTMLPrint compares type names against its type.
    ''' </summary>
    Friend varDBNull As DBNull = DBNull.Value
    Friend cRow As Integer = 1
    Friend EnableJavaScript As Integer = 1
    Friend bstrVer As String
    Friend strEditNote As String
    Friend strCondition As String
    Friend QuizMessage As String
    Friend MasterIndex As Integer
    Friend MasterDBIndex As Integer
    Friend MasterDBCnt As Integer
    Friend MDBC As Integer
    Friend RTIndex As Integer
    Friend MReviewTableIndex As Integer
    Friend ReviewTableIndex As Integer
    Friend ExamTableIndex As Integer
    Friend AnsTableIndex As Integer
    Friend MasterAnsTableIndex As Integer
    ''' <summary>
    ''' BuildHTMLPrint sets this to the question being rendered so that Print_HTML_Maker's image
    ''' error message can name the question.
    ''' </summary>
    Friend printQID As Integer
    Friend AppToLaunchSM As String
    Friend AppToLaunchHM As String
    Friend AppToLaunchTM As String
    Friend blnfromSM As Boolean
    Friend blnfromHM As Boolean
    Friend ErrorStack As String
    Friend ErrorMessage As String
    Friend InnerException As String
    Friend FileList As String
    Friend UserMDAC As String
    Friend UserFramework As String
    Friend UserOS As String
    Friend UserResolution As String
    Friend strInstructions As String
    Friend blnShowMe As Boolean
    Friend blnFromReview As Boolean
    Friend blnSkipReview As Boolean
    ''' <summary>
    ''' Chooses how GradeByChapter groups a simulated exam: by ChapterCode when True, and by CatCode
    ''' when False.
    ''' </summary>
    Friend blnXXXHasSimExam As Boolean
    Friend blnHasSimHistory As Boolean
    Friend blnHasSimExercises As Boolean
    Friend blnHasPretestAssessment As Boolean
    Friend blnAssessmentFromMain As Boolean
    Friend blnSelreNorBTReview As Boolean
    Friend blnSelreNorPreReview As Boolean
    Friend blnSelreNorSim As Boolean
    ''' <summary>
    ''' When blnSelreNorPre or blnSelreNorSim is set, UpdateUserPass totals questions only from
    ''' categories whose description lacks "xxx", instead of counting the whole question table.
    ''' </summary>
    Friend blnSelreNorPre As Boolean
    Friend intSelectedSelreNor As Integer
    ''' <summary>
    ''' Starts with 24 empty strings, indexes 0 to 23.
    ''' </summary>
    Friend strSelreNorSimArr() As String = {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""}
    Friend APP_CCNA_CONNECTION_STRING As String
    Friend intCurQuestionType As QuestionType
    Friend strCompletedMsg As String
    Friend bStopNav As Boolean
    Friend bPretestLoadOnly As Boolean
    Friend intCurrentSim As Short
    Friend intCurrentPass As Short
    Friend intQuestCode As Integer
    ''' <summary>
    ''' CreateNewPretest sets this to the number of sequenced pretest questions. BuildHTMLPrint
    ''' compares its running ID count against it to decide where the IN list stops adding commas.
    ''' </summary>
    Friend intQuestTotal As Integer
    Friend bExplanationOpen As Boolean
    Friend blnMulti As Boolean
    Friend blnCorrectLastAnswer As Boolean
    Friend blnEssay As Boolean
    Friend blnSAEnded As Boolean
    Friend blnOutofQs As Boolean
    Friend TimeOut As Boolean
    Friend blnLoaded As Boolean
    Friend blnEnableFeedback As Boolean
    Friend bUsedKey As Boolean
    Friend strCurrentSimExerID As String
    Friend intQQType As Integer
    Friend bCurrentUser As Integer
    Friend bCurrentQuestion As Integer
    Friend SACorrectAnsCounter As Double
    Friend QuestionCounter As Integer
    Friend SACC As Integer
    Friend SACatCount As Integer
    Friend feedbackValue As Integer
#End Region

#Region " Properties "
#Region " Series_of_Properties_Color_Images "
    ''' <summary>
    ''' The eight image properties are plain get/set wrappers. They stay Nothing until
    ''' GetImgResources assigns them.
    ''' </summary>
    Private m_APP_IMAGE_BACKGROUND_DEFAULT As Image
    Friend Property APP_IMAGE_BACKGROUND_DEFAULT() As Image
        Get
            Return CType(m_APP_IMAGE_BACKGROUND_DEFAULT, Image)
        End Get
        Set(ByVal value As Image)
            m_APP_IMAGE_BACKGROUND_DEFAULT = value
        End Set
    End Property
    Private m_APP_IMAGE_BACKGROUND_DARK As Image
    Friend Property APP_IMAGE_BACKGROUND_DARK() As Image
        Get
            Return CType(m_APP_IMAGE_BACKGROUND_DARK, Image)
        End Get
        Set(ByVal value As Image)
            m_APP_IMAGE_BACKGROUND_DARK = value
        End Set
    End Property
    Private m_APP_IMAGE_BUTTON_STANDARD_DEFAULT As Image
    Friend Property APP_IMAGE_BUTTON_STANDARD_DEFAULT() As Image
        Get
            Return CType(m_APP_IMAGE_BUTTON_STANDARD_DEFAULT, Image)
        End Get
        Set(ByVal value As Image)
            m_APP_IMAGE_BUTTON_STANDARD_DEFAULT = value
        End Set
    End Property
    Private m_APP_IMAGE_BUTTON_STANDARD_FOCUS As Image
    Friend Property APP_IMAGE_BUTTON_STANDARD_FOCUS() As Image
        Get
            Return CType(m_APP_IMAGE_BUTTON_STANDARD_FOCUS, Image)
        End Get
        Set(ByVal value As Image)
            m_APP_IMAGE_BUTTON_STANDARD_FOCUS = value
        End Set
    End Property
    Private m_APP_IMAGE_BUTTON_STANDARD_ONCLICK As Image
    Friend Property APP_IMAGE_BUTTON_STANDARD_ONCLICK() As Image
        Get
            Return CType(m_APP_IMAGE_BUTTON_STANDARD_ONCLICK, Image)
        End Get
        Set(ByVal value As Image)
            m_APP_IMAGE_BUTTON_STANDARD_ONCLICK = value
        End Set
    End Property
    Private m_APP_IMAGE_BUTTON_STANDARD_DISABLED As Image
    Friend Property APP_IMAGE_BUTTON_STANDARD_DISABLED() As Image
        Get
            Return CType(m_APP_IMAGE_BUTTON_STANDARD_DISABLED, Image)
        End Get
        Set(ByVal value As Image)
            m_APP_IMAGE_BUTTON_STANDARD_DISABLED = value
        End Set
    End Property
    Private m_APP_IMAGE_BUTTON_UNIQUE_DEFAULT As Image
    Friend Property APP_IMAGE_BUTTON_UNIQUE_DEFAULT() As Image
        Get
            Return CType(m_APP_IMAGE_BUTTON_UNIQUE_DEFAULT, Image)
        End Get
        Set(ByVal value As Image)
            m_APP_IMAGE_BUTTON_UNIQUE_DEFAULT = value
        End Set
    End Property
    Private m_APP_IMAGE_BUTTON_UNIQUE_FOCUS As Image
    Friend Property APP_IMAGE_BUTTON_UNIQUE_FOCUS() As Image
        Get
            Return CType(m_APP_IMAGE_BUTTON_UNIQUE_FOCUS, Image)
        End Get
        Set(ByVal value As Image)
            m_APP_IMAGE_BUTTON_UNIQUE_FOCUS = value
        End Set
    End Property
    Private m_APP_IMAGE_BUTTON_UNIQUE_ONCLICK As Image
    Friend Property APP_IMAGE_BUTTON_UNIQUE_ONCLICK() As Image
        Get
            Return CType(m_APP_IMAGE_BUTTON_UNIQUE_ONCLICK, Image)
        End Get
        Set(ByVal value As Image)
            m_APP_IMAGE_BUTTON_UNIQUE_ONCLICK = value
        End Set
    End Property
    ''' <summary>
    ''' Loads the dialog and button bitmaps from the resources embedded in the running assembly and
    ''' stores them in the image properties above. It has to run before any form reads those
    ''' properties.
    ''' </summary>
    Friend Sub GetImgResources()
        Dim strGrandStrucName As String = "CMEngineVBNet.Bitmaps"
        Dim rm As New System.Resources.ResourceManager(strGrandStrucName, System.Reflection.Assembly.GetExecutingAssembly())
        ' GetObject returns Nothing for a name that is not in the resource set, and DirectCast
        ' passes Nothing through, so a missing resource leaves the property Nothing. An object
        ' that is not a Bitmap throws InvalidCastException instead.
        APP_IMAGE_BACKGROUND_DEFAULT = DirectCast(rm.GetObject("dialog_background-1.gif"), Bitmap)
        ' Loads the same resource name as APP_IMAGE_BUTTON_STANDARD_DISABLED below, so both
        ' properties hold images from one source.
        APP_IMAGE_BACKGROUND_DARK = DirectCast(rm.GetObject("button_back-disabled.gif"), Bitmap)
        APP_IMAGE_BUTTON_STANDARD_DEFAULT = DirectCast(rm.GetObject("button_back-default.gif"), Bitmap)
        APP_IMAGE_BUTTON_STANDARD_FOCUS = DirectCast(rm.GetObject("button_back-focus-mouseover.gif"), Bitmap)
        APP_IMAGE_BUTTON_STANDARD_ONCLICK = DirectCast(rm.GetObject("button_back-onclick.gif"), Bitmap)
        APP_IMAGE_BUTTON_STANDARD_DISABLED = DirectCast(rm.GetObject("button_back-disabled.gif"), Bitmap)
        APP_IMAGE_BUTTON_UNIQUE_DEFAULT = DirectCast(rm.GetObject("push_button-default.gif"), Bitmap)
        APP_IMAGE_BUTTON_UNIQUE_FOCUS = DirectCast(rm.GetObject("push_button-focus-mouseover.gif"), Bitmap)
        APP_IMAGE_BUTTON_UNIQUE_ONCLICK = DirectCast(rm.GetObject("push_button-onclick.gif"), Bitmap)
    End Sub
#End Region
    Private m_NOTE_STRING As String
    ''' <summary>
    ''' The setter rejects Nothing or an empty string with an ArgumentException and keeps the old
    ''' value, and assigning the current value changes nothing. Every String property below follows
    ''' the same pattern, so none of them can be cleared once set.
    ''' </summary>
    Friend Property NOTE_STRING() As String
        Get
            Return m_NOTE_STRING
        End Get
        Set(ByVal Value As String)
            If (Value Is Nothing OrElse Value.Length = 0) Then
                Throw New ArgumentException("Invalid NOTE_STRING")
            Else
                If (m_NOTE_STRING <> Value) Then
                    m_NOTE_STRING = Value
                End If
            End If
        End Set
    End Property
    Private m_APP_PRODUCT_ID As String
    ''' <summary>
    ''' Its value is doubled for apostrophes and used as the ProductID or Product_ID filter in
    ''' CreateNewPretest and GradeByChapter, so results for different products stay apart in the
    ''' same tables.
    ''' </summary>
    Friend Property APP_PRODUCT_ID() As String
        Get
            Return m_APP_PRODUCT_ID
        End Get
        Set(ByVal Value As String)
            If (Value Is Nothing OrElse Value.Length = 0) Then
                Throw New ArgumentException("Invalid APP_PRODUCT_ID")
            Else
                If (m_APP_PRODUCT_ID <> Value) Then
                    m_APP_PRODUCT_ID = Value
                End If
            End If
        End Set
    End Property
    Private m_APP_SHOW_INTRODUCTION As String
    Friend Property APP_SHOW_INTRODUCTION() As String
        Get
            Return m_APP_SHOW_INTRODUCTION
        End Get
        Set(ByVal Value As String)
            If (Value Is Nothing OrElse Value.Length = 0) Then
                Throw New ArgumentException("Invalid APP_SHOW_INTRODUCTION")
            Else
                If (m_APP_SHOW_INTRODUCTION <> Value) Then
                    m_APP_SHOW_INTRODUCTION = Value
                End If
            End If
        End Set
    End Property
    Private m_APP_SHOW_USER_PROFILE As String
    Friend Property APP_SHOW_USER_PROFILE() As String
        Get
            Return m_APP_SHOW_USER_PROFILE
        End Get
        Set(ByVal Value As String)
            If (Value Is Nothing OrElse Value.Length = 0) Then
                Throw New ArgumentException("Invalid APP_SHOW_USER_PROFILE")
            Else
                If (m_APP_SHOW_USER_PROFILE <> Value) Then
                    m_APP_SHOW_USER_PROFILE = Value
                End If
            End If
        End Set
    End Property
    Private m_APP_ENGINE_VERSION As String
    Friend Property APP_ENGINE_VERSION() As String
        Get
            Return m_APP_ENGINE_VERSION
        End Get
        Set(ByVal Value As String)
            If (Value Is Nothing OrElse Value.Length = 0) Then
                Throw New ArgumentException("Invalid APP_ENGINE_VERSION")
            Else
                If (m_APP_ENGINE_VERSION <> Value) Then
                    m_APP_ENGINE_VERSION = Value
                End If
            End If
        End Set
    End Property
    Private m_APP_ENGINE_TYPE As String
    Friend Property APP_ENGINE_TYPE() As String
        Get
            Return m_APP_ENGINE_TYPE
        End Get
        Set(ByVal Value As String)
            If (Value Is Nothing OrElse Value.Length = 0) Then
                Throw New ArgumentException("Invalid APP_ENGINE_TYPE")
            Else
                If (m_APP_ENGINE_TYPE <> Value) Then
                    m_APP_ENGINE_TYPE = Value
                End If
            End If
        End Set
    End Property
    Private m_APP_PRODUCT_VERSION As String
    Friend Property APP_PRODUCT_VERSION() As String
        Get
            Return m_APP_PRODUCT_VERSION
        End Get
        Set(ByVal Value As String)
            If (Value Is Nothing OrElse Value.Length = 0) Then
                Throw New ArgumentException("Invalid APP_PRODUCT_VERSION")
            Else
                If (m_APP_PRODUCT_VERSION <> Value) Then
                    m_APP_PRODUCT_VERSION = Value
                End If
            End If
        End Set
    End Property
    Private m_APP_LICENSE_KEY As String
    Friend Property APP_LICENSE_KEY() As String
        Get
            Return m_APP_LICENSE_KEY
        End Get
        Set(ByVal Value As String)
            If (Value Is Nothing OrElse Value.Length = 0) Then
                Throw New ArgumentException("Invalid APP_LICENSE_KEY")
            Else
                If (m_APP_LICENSE_KEY <> Value) Then
                    m_APP_LICENSE_KEY = Value
                End If
            End If
        End Set
    End Property
    Private m_APP_EXAM_SCENARIO_PATH As String
    ''' <summary>
    ''' Holds a path string that is validated like the other string properties.
    ''' </summary>
    Friend Property APP_EXAM_SCENARIO_PATH() As String
        Get
            Return m_APP_EXAM_SCENARIO_PATH
        End Get
        Set(ByVal Value As String)
            If (Value Is Nothing OrElse Value.Length = 0) Then
                Throw New ArgumentException("Invalid APP_EXAM_SCENARIO_PATH")
            Else
                If (m_APP_EXAM_SCENARIO_PATH <> Value) Then
                    m_APP_EXAM_SCENARIO_PATH = Value
                End If
            End If
        End Set
    End Property
    Private m_APP_EXAM_IMAGE_PATH As String
    ''' <summary>
    ''' CleanAssessmentResults cuts this path at "Images\" to find the report folder, so the value
    ''' has to contain that text or the Substring call there throws.
    ''' </summary>
    Friend Property APP_EXAM_IMAGE_PATH() As String
        Get
            Return m_APP_EXAM_IMAGE_PATH
        End Get
        Set(ByVal Value As String)
            If (Value Is Nothing OrElse Value.Length = 0) Then
                Throw New ArgumentException("Invalid APP_EXAM_IMAGE_PATH")
            Else
                If (m_APP_EXAM_IMAGE_PATH <> Value) Then
                    m_APP_EXAM_IMAGE_PATH = Value
                End If
            End If
        End Set
    End Property
    Private m_APP_DALTATIA_STRING As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & APP_DATA_PATH & "\EngineFiles\DaltaTia.qzr;User ID =Admin;Jet OLEDB:Database Password=<DATABASE_PASSWORD>;"
    ''' <summary>
    ''' The initial value is built from APP_DATA_PATH, which is declared earlier in the module and
    ''' so is already initialised when this field initialiser runs. It names the Jet provider, so
    ''' CreateConnection opens it with OleDb.
    ''' </summary>
    Friend Property APP_DALTATIA_STRING() As String
        Get
            Return m_APP_DALTATIA_STRING
        End Get
        Set(ByVal Value As String)
            If (Value Is Nothing OrElse Value.Length = 0) Then
                Throw New ArgumentException("Invalid APP_DALTATIA_STRING")
            Else
                If (m_APP_DALTATIA_STRING <> Value) Then
                    m_APP_DALTATIA_STRING = Value
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' This backing field is Friend, so code that assigns it directly skips the non-empty check in
    ''' the setter.
    ''' </summary>
    Friend m_APP_EXAM_PATH As String
    Friend Property APP_EXAM_PATH() As String
        Get
            Return m_APP_EXAM_PATH
        End Get
        Set(ByVal Value As String)
            If (Value Is Nothing OrElse Value.Length = 0) Then
                Throw New ArgumentException("Invalid APP_EXAM_PATH")
            Else
                If (m_APP_EXAM_PATH <> Value) Then
                    m_APP_EXAM_PATH = Value
                End If
            End If
        End Set
    End Property
    Private m_APP_EXAM_NAME As String
    ''' <summary>
    ''' Used as a folder name in the Data\&lt;name&gt;\Scenario and Data\&lt;name&gt;\Images paths
    ''' built by BuildHTMLPrint and Print_HTML_Maker, and as the printed page title.
    ''' </summary>
    Friend Property APP_EXAM_NAME() As String
        Get
            Return m_APP_EXAM_NAME
        End Get
        Set(ByVal Value As String)
            If (Value Is Nothing OrElse Value.Length = 0) Then
                Throw New ArgumentException("Invalid APP_EXAM_NAME")
            Else
                If (m_APP_EXAM_NAME <> Value) Then
                    m_APP_EXAM_NAME = Value
                End If
            End If
        End Set
    End Property
    Private m_APP_EXAM_DESCRIPTION As String
    Friend Property APP_EXAM_DESCRIPTION() As String
        Get
            Return m_APP_EXAM_DESCRIPTION
        End Get
        Set(ByVal Value As String)
            If (Value Is Nothing OrElse Value.Length = 0) Then
                Throw New ArgumentException("Invalid APP_EXAM_DESCRIPTION")
            Else
                If (m_APP_EXAM_DESCRIPTION <> Value) Then
                    m_APP_EXAM_DESCRIPTION = Value
                End If
            End If
        End Set
    End Property
    Private m_APP_NAME As String
    Friend Property APP_NAME() As String
        Get
            Return m_APP_NAME
        End Get
        Set(ByVal Value As String)
            If (Value Is Nothing OrElse Value.Length = 0) Then
                Throw New ArgumentException("Invalid APP_NAME")
            Else
                If (m_APP_NAME <> Value) Then
                    m_APP_NAME = Value
                End If
            End If
        End Set
    End Property
    Private m_APP_FONT_NAME As String
    Friend Property APP_FONT_NAME() As String
        Get
            Return m_APP_FONT_NAME
        End Get
        Set(ByVal Value As String)
            If (Value Is Nothing OrElse Value.Length = 0) Then
                Throw New ArgumentException("Invalid APP_FONT_NAME")
            Else
                If (m_APP_FONT_NAME <> Value) Then
                    m_APP_FONT_NAME = Value
                End If
            End If
        End Set
    End Property
    Private m_APP_FONT_SIZE As String
    Friend Property APP_FONT_SIZE() As String
        Get
            Return m_APP_FONT_SIZE
        End Get
        Set(ByVal Value As String)
            If (Value Is Nothing OrElse Value.Length = 0) Then
                Throw New ArgumentException("Invalid APP_FONT_SIZE")
            Else
                If (m_APP_FONT_SIZE <> Value) Then
                    m_APP_FONT_SIZE = Value
                End If
            End If
        End Set
    End Property
    Private m_APP_CONNECTION_STRING As String
    ''' <summary>
    ''' Holds the exam content database used by most queries. Until it is set, the getter returns
    ''' Nothing, and CreateConnection throws when it calls ToLower on that.
    ''' </summary>
    Friend Property APP_CONNECTION_STRING() As String
        Get
            Return m_APP_CONNECTION_STRING
        End Get
        Set(ByVal Value As String)
            If (Value Is Nothing OrElse Value.Length = 0) Then
                Throw New ArgumentException("Invalid APP_CONNECTION_STRING")
            Else
                If (m_APP_CONNECTION_STRING <> Value) Then
                    m_APP_CONNECTION_STRING = Value
                End If
            End If
        End Set
    End Property
    Private m_APP_EXAM_TOTAL_QUESTIONS As Integer
    ''' <summary>
    ''' The setter boxes the Integer and checks its type name, and that name is always System.Int32,
    ''' so every value is accepted. The same holds for the two Integer properties below.
    ''' </summary>
    Friend Property APP_EXAM_TOTAL_QUESTIONS() As Integer
        Get
            Return m_APP_EXAM_TOTAL_QUESTIONS
        End Get
        Set(ByVal Value As Integer)
            If (CType(Value, Object).GetType.ToString <> "System.Int32") Then
                Throw New ArgumentException("Invalid APP_EXAM_TOTAL_QUESTIONS")
            Else
                If (m_APP_EXAM_TOTAL_QUESTIONS <> Value) Then
                    m_APP_EXAM_TOTAL_QUESTIONS = Value
                End If
            End If
        End Set
    End Property
    Private m_APP_EXAM_COUNT As Integer
    Friend Property APP_EXAM_COUNT() As Integer
        Get
            Return m_APP_EXAM_COUNT
        End Get
        Set(ByVal Value As Integer)
            If (CType(Value, Object).GetType.ToString <> "System.Int32") Then
                Throw New ArgumentException("Invalid APP_EXAM_COUNT")
            Else
                If (m_APP_EXAM_COUNT <> Value) Then
                    m_APP_EXAM_COUNT = Value
                End If
            End If
        End Set
    End Property
    Private m_APP_LAST_PASS As Integer
    ''' <summary>
    ''' UpdateUserPass reads the highest Pass from Qe_Progress into this property and then steps it
    ''' forward when the current pass mark is reached.
    ''' </summary>
    Friend Property APP_LAST_PASS() As Integer
        Get
            Return m_APP_LAST_PASS
        End Get
        Set(ByVal Value As Integer)
            If (CType(Value, Object).GetType.ToString <> "System.Int32") Then
                Throw New ArgumentException("Invalid APP_LAST_PASS")
            Else
                If (m_APP_LAST_PASS <> Value) Then
                    m_APP_LAST_PASS = Value
                End If
            End If
        End Set
    End Property
    Private m_APP_SHOW_ANSWER_CLICKED_INCORRECT As Boolean
    Friend Property APP_SHOW_ANSWER_CLICKED_INCORRECT() As Boolean
        Get
            Return m_APP_SHOW_ANSWER_CLICKED_INCORRECT
        End Get
        Set(ByVal Value As Boolean)
            m_APP_SHOW_ANSWER_CLICKED_INCORRECT = Value
        End Set
    End Property
    Private m_APP_CURRENT_TEST_MODE As ExamModes
    ''' <summary>
    ''' This is a public field, not a property, so assigning it has no effect on
    ''' m_APP_CURRENT_TEST_MODE.
    ''' </summary>
    Friend APP_CURRENT_TEST_MODE As ExamModes
    Private m_APP_NOTES_SCENARIO As Boolean
    Friend Property APP_NOTES_SCENARIO() As Boolean
        Get
            Return m_APP_NOTES_SCENARIO
        End Get
        Set(ByVal Value As Boolean)
            m_APP_NOTES_SCENARIO = Value
        End Set
    End Property
    Private m_APP_NOTES_EXPLANATION As Boolean
    Friend Property APP_NOTES_EXPLANATION() As Boolean
        Get
            Return m_APP_NOTES_EXPLANATION
        End Get
        Set(ByVal Value As Boolean)
            m_APP_NOTES_EXPLANATION = Value
        End Set
    End Property
    Private m_APP_NOTES_CORRECT_ANSWER As Boolean
    Friend Property APP_NOTES_CORRECT_ANSWER() As Boolean
        Get
            Return m_APP_NOTES_CORRECT_ANSWER
        End Get
        Set(ByVal Value As Boolean)
            m_APP_NOTES_CORRECT_ANSWER = Value
        End Set
    End Property
    Private m_APP_UPDATE As Boolean
    Friend Property APP_UPDATE() As Boolean
        Get
            Return m_APP_UPDATE
        End Get
        Set(ByVal Value As Boolean)
            m_APP_UPDATE = Value
        End Set
    End Property
    Private m_APP_CAUGHT_ERROR As Boolean
    Friend Property APP_CAUGHT_ERROR() As Boolean
        Get
            Return m_APP_CAUGHT_ERROR
        End Get
        Set(ByVal Value As Boolean)
            m_APP_CAUGHT_ERROR = Value
        End Set
    End Property
    Private m_APP_NOTES_FROM_MAIN As Boolean
    ''' <summary>
    ''' When True, BuildHTMLPrint prints every question that has a user note instead of the
    ''' questions in User_Selection_Adaptive.
    ''' </summary>
    Friend Property APP_NOTES_FROM_MAIN() As Boolean
        Get
            Return m_APP_NOTES_FROM_MAIN
        End Get
        Set(ByVal Value As Boolean)
            m_APP_NOTES_FROM_MAIN = Value
        End Set
    End Property
#End Region

#Region " Enumerators "
    Friend Enum ExamModes
        Home = 0
        Adaptive = 1
        Simulated = 2
        Pretest = 3
        Sat = 4
        Nclex = 5
        Simulations = 6
    End Enum
    ''' <summary>
    ''' The values match Qq_TypeCode, and CheckAllAnswerTableForNote uses them to choose how answers
    ''' are rendered.
    ''' </summary>
    Friend Enum QuestionType
        MultipleChoice = 1
        Essay = 2
        Fill_In_the_Blanks = 3
        Interactive = 4
    End Enum
    ''' <summary>
    ''' The values match Qq_InteractiveCode, which is looked up only for Interactive questions.
    ''' </summary>
    Friend Enum InteractiveType
        OrderedList = 1
        OrderedTree = 2
        SelectAndPlace = 3
    End Enum
    ''' <summary>
    ''' UpdateUserPass uses these as the required percentages: pass 0 needs 75, pass 1 needs 85 and
    ''' pass 2 needs 95.
    ''' </summary>
    Friend Enum PassPercent
        Pass1 = 75
        Pass2 = 85
        Pass3 = 95
    End Enum
#End Region

#Region " Constants "
    Friend Const cRANDOMCOLA As Integer = 8
    Friend Const cRANDOMCOL As Integer = 12
    Friend Const cSTARTROW As Integer = 1
    Friend Const cRANDOMCOLSS As Integer = 12
#End Region

#Region " Functions "

    ''' <summary>
    ''' Rounds a positive fraction up to the next whole number. For 2.3, Fix gives 2, the remainder
    ''' 0.3 is not zero, so the result is 3. For 4.0 the remainder is zero and the result is 4.
    ''' </summary>
    Friend Function RoundDecUp(ByVal num As Single) As Integer
        If num - Fix(num) <> 0 Then
            Return Fix(num) + 1
        Else
            Return CInt(num)
        End If
    End Function
    ''' <summary>
    ''' OpenSubKey opens the key read-only under HKEY_LOCAL_MACHINE. A missing key or value
    ''' returns the default True, which comes back as the text
    ''' "True".
    ''' </summary>
    Friend Function GetHKLMRegValue(ByVal strKey As String, ByVal strDataName As String) As String
        Dim regKey As Microsoft.Win32.RegistryKey
        Dim regScroll As String
        regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(strKey)
        If regKey Is Nothing Then Return CStr(True)
        ' GetValue returns an Object, and assigning it to a String converts it, so a numeric
        ' registry value comes back as its decimal text.
        regScroll = regKey.GetValue(strDataName, True)
        ' The key is closed before the value is returned. On the missing-key path no key was
        ' opened, so nothing needs closing there.
        regKey.Close()
        Return regScroll
    End Function

    ''' <summary>
    ''' Decides whether the current pass is complete. It reads the highest Pass in Qe_Progress,
    ''' counts the rows marked correct for that pass, and divides by the number of questions (all of
    ''' them, or only non-xxx categories when a SelreNor flag is set). It then compares the
    ''' whole-number percentage with the PassPercent mark for the pass. The result lives only in
    ''' APP_LAST_PASS, apart from the optional Qe_LOS reset.
    ''' </summary>
    Friend Sub UpdateUserPass()
        Dim intCorrect As Integer = 0
        Dim intCntr As Integer = 0
        Dim intAnsweredItCount As Integer = 0
        Dim intTotalCount As Integer = 0
        Dim intCurrentPassMark As Integer = 0
        Dim intCatCounter As Integer
        Dim intA As Integer
        Dim strCategory As String
        'get last pass valus
        intCorrect = QueryFunctionInt32("SELECT COUNT(*) FROM Qe_Progress", APP_CONNECTION_STRING, "Scalar")
        ' Rows are counted first because MAX over an empty table yields Null. QueryFunctionInt32
        ' would turn the resulting CInt failure into 0 anyway, but the explicit branch makes the
        ' empty case clear.
        If intCorrect <> 0 Then
            APP_LAST_PASS = QueryFunctionInt32("SELECT MAX(Pass) FROM Qe_Progress", APP_CONNECTION_STRING, "Scalar")
        Else
            APP_LAST_PASS = 0
        End If
        'get correct answers
        intAnsweredItCount = QueryFunctionInt32("SELECT COUNT(*) FROM Qe_Progress WHERE Correct=1 AND Pass= " & APP_LAST_PASS, APP_CONNECTION_STRING, "Scalar")

        'get total
        Dim AryCategIdx(0) As Integer
        ' The array starts as {0}, so when no category matches, the loop below still runs once and
        ' counts questions with category code 0.
        AryCategIdx(0) = 0
        If blnSelreNorPre Or blnSelreNorSim Then
            Dim drCategIdx As IDataReader
            Dim AryCategIdxIncr As Integer = 0
            ' Selects only categories whose description lacks "xxx". The reader is closed in
            ' Finally even if a row fails to convert.
            drCategIdx = GetReader(APP_CONNECTION_STRING, "SELECT Qc_CatCode" & " FROM Qe_Category WHERE Qc_Cat_Desc NOT LIKE '%xxx%'")
            Try
                While drCategIdx.Read
                    ReDim Preserve AryCategIdx(AryCategIdxIncr)
                    AryCategIdx(AryCategIdxIncr) = CInt(drCategIdx("Qc_CatCode"))
                    AryCategIdxIncr += 1
                End While
            Finally
                drCategIdx.Close()
            End Try
            ' Adds one COUNT query per category. For categories 1 and 2 holding 30 and 10
            ' questions, intTotalCount becomes 40.
            For intCatCounter = 0 To AryCategIdx.Length - 1
                intA = AryCategIdx(intCatCounter)
                intTotalCount += QueryFunctionInt32("SELECT COUNT(*) FROM Qe_QuestionsHead WHERE Qq_CatCode=" & AryCategIdx(intCatCounter), APP_CONNECTION_STRING, "Scalar")
            Next
        Else
            intTotalCount = QueryFunctionInt32("SELECT COUNT(*) FROM Qe_QuestionsHead", APP_CONNECTION_STRING, "Scalar")
        End If

        'get percent
        If intAnsweredItCount = 0 Or intTotalCount = 0 Then
            ' intCatCounter is reused here to hold the percentage. A zero on either side gives 0%
            ' and avoids a division by zero.
            intCatCounter = 0
        Else
            ' For 30 correct out of 40, 30 / 40 = 0.75, times 100 is 75, rounded to 75. On pass 0
            ' that meets the 75 mark.
            intCatCounter = CInt(Math.Round(CDbl(intAnsweredItCount / intTotalCount) * 100, 0))
        End If
        'get current pass mark
        Select Case APP_LAST_PASS
            ' Pass 3 or higher matches no case, so intCurrentPassMark stays 0 and any percentage
            ' meets it.
            Case 0
                intCurrentPassMark = PassPercent.Pass1
            Case 1
                intCurrentPassMark = PassPercent.Pass2
            Case 2
                intCurrentPassMark = PassPercent.Pass3
        End Select
        'if over pass mark increment APP_LAST_PASS
        If intCatCounter >= intCurrentPassMark Then
            ' HasLos runs only after the pass has advanced. When learning-objective rows exist,
            ' every Qq_Status in Qe_LOS is set back to 0.
            APP_LAST_PASS += 1
            If HasLos() Then
                QueryFunctionString("UPDATE Qe_LOS SET Qq_Status = 0", APP_CONNECTION_STRING, "NonQuery")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Replaces the registration name. The table is emptied first, so it holds at most one row.
    ''' Apostrophes are stored as "@@" so the value can sit inside the quoted SQL literal, and
    ''' GetUserFirstName, GetUserLastName and BuildHTMLPrint turn "@@" back into apostrophes.
    ''' </summary>
    Friend Sub UpdateRegistrationDetails(ByVal FullName As String)
        QueryFunctionString("DELETE * FROM RegData", APP_DALTATIA_STRING, "NonQuery")
        If FullName.ToUpper.IndexOf("'") <> -1 Then
            FullName = FullName.Replace("'", "@@")
        End If
        QueryFunctionString("INSERT INTO RegData(FullName) VALUES('" & FullName & "')", APP_DALTATIA_STRING, "NonQuery")
    End Sub
    ''' <summary>
    ''' Blanks the percentages in the saved assessment report. From each marker ("&lt;!-- ALL
    ''' --&gt;" and then "&lt;!-- 1 --&gt;", "&lt;!-- 2 --&gt;", and so on) it removes the text up
    ''' to the next "%", keeping the marker and the "%". The file is rewritten in place, and nothing
    ''' happens when the file does not exist.
    ''' </summary>
    Friend Sub CleanAssessmentResults()
        ' The report folder is APP_EXAM_IMAGE_PATH cut just before "Images\". For
        ' "C:\D\Data\Exam\Images\" the file is "C:\D\Data\Exam\AssessmentReport.htm".
        If System.IO.File.Exists(APP_EXAM_IMAGE_PATH.Substring(0, APP_EXAM_IMAGE_PATH.IndexOf("Images\")) + "AssessmentReport.htm") Then

            Dim stTempString As String
            Dim intIndexOf As Integer
            Dim stAllReplace As String
            Dim fileToRead As System.IO.StreamReader
            fileToRead = New System.IO.StreamReader(APP_EXAM_IMAGE_PATH.Substring(0, APP_EXAM_IMAGE_PATH.IndexOf("Images\")) + "AssessmentReport.htm")

            stTempString = fileToRead.ReadToEnd

            ' When "<!-- ALL -->" is missing, IndexOf returns -1 and the Substring on the next
            ' line throws.
            intIndexOf = stTempString.IndexOf("<!-- ALL -->")
            ' For "<!-- ALL -->82%", the cut runs from the marker up to the "%", so Replace turns
            ' it into "<!-- ALL -->%". Replace works on every copy of that exact text in the page.
            stAllReplace = stTempString.Substring(intIndexOf, stTempString.IndexOf("%", intIndexOf) - intIndexOf)
            stTempString = stTempString.Replace(stAllReplace, "<!-- ALL -->")

            Dim stCounter As Integer
            Dim CatCounter As Integer = 1
            Dim STCOLString As String
            Do
                ' Category markers are tried in number order, from 1 up to 60. The loop stops at
                ' the first number whose marker is missing, so a gap hides every later marker.
                stCounter = stTempString.IndexOf("<!-- " & CatCounter & " -->")
                If stCounter > -1 Then
                    STCOLString = stTempString.Substring(stCounter, stTempString.IndexOf("%", stCounter) - stCounter)
                    stTempString = stTempString.Replace(STCOLString, "<!-- " & CatCounter & " -->")
                Else
                    Exit Do
                End If
                CatCounter += 1
            Loop Until CatCounter > 60

            ' The reader is closed before the writer opens the same path, so the file is not held
            ' open by the read stream when it is rewritten.
            fileToRead.Close()


            Dim fileToWrite As System.IO.StreamWriter
            ' The StreamWriter constructor without the append flag truncates the file, so the
            ' whole edited text replaces the old content.
            fileToWrite = New System.IO.StreamWriter(APP_EXAM_IMAGE_PATH.Substring(0, APP_EXAM_IMAGE_PATH.IndexOf("Images\")) + "AssessmentReport.htm")

            fileToWrite.Write(stTempString)
            fileToWrite.Close()
        End If
    End Sub
    ''' <summary>
    ''' Deletes the file only when it exists, so a missing path is not treated as an error.
    ''' </summary>
    Friend Sub RemoveFile(ByVal path As String)
        If System.IO.File.Exists(path) Then
            System.IO.File.Delete(path)
        End If
    End Sub
    Friend Sub CompactDaltaTia()
    End Sub
    ''' <summary>
    ''' Returns the choices of a multiple-choice question as lettered HTML lines, with "*CORRECT*"
    ''' marked in bold when blnShowAnswer is set. One of several fixed choice orders is picked at
    ''' random, so the correct choice does not always sit under the same letter.
    ''' </summary>
    Friend Function GetAllAnswersForNoteChoice(ByVal intQCode As Integer, Optional ByVal blnShowAnswer As Boolean = False) As String
        ' There are seven labels, A) to G). A question with more than seven choices would index
        ' past the array inside the read loop.
        Dim strLabels() As String = "A) /B) /C) /D) /E) /F) /G)".Split("/")
        Dim strSelect As String
        Dim dr As IDataReader
        Dim strAllAnswers As String
        Dim intCounter As Integer
        Dim intAnswerCount As Integer
        Dim rndDim As New Random

        intAnswerCount = QueryFunctionInt32("SELECT COUNT(*) FROM Qe_AnswerChoice WHERE Qc_QuestCode=" & intQCode, APP_CONNECTION_STRING, "Scalar")
        ' Random.Next excludes its upper bound. Two choices give Next(0, 1), which is always 0.
        ' Three choices give 0 or 1, four give 0 to 2, five or six give 0 to 4, and seven give 0
        ' to 5. Any other count keeps its own value and selects a branch below directly.
        Select Case intAnswerCount
            Case 2
                intAnswerCount = rndDim.Next(0, 1)
            Case 3
                intAnswerCount = rndDim.Next(0, 2)
            Case 4
                intAnswerCount = rndDim.Next(0, 3)
            Case 5, 6
                intAnswerCount = rndDim.Next(0, 5)
            Case 7
                intAnswerCount = rndDim.Next(0, 6)
        End Select
        strSelect = "SELECT * FROM Qe_AnswerChoice WHERE Qc_QuestCode = " & intQCode

        ' Each branch runs seven UNION ALL parts that fetch Qc_Choice_Seq values in a fixed order.
        ' Order 0 is 1 to 7, order 1 is 2,1,3..7, order 2 is 3,2,1,4..7, order 3 is 4,2,3,1,5,6,7,
        ' order 4 is 5,3,2,4,1,6,7 and order 5 is 5,3,2,4,6,1,7. Sequences that do not exist
        ' return no row, so shorter questions simply skip those parts.
        If intAnswerCount = 0 Then
            strSelect = "SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 1 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice Where Qc_Choice_Seq = 2 AND Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice Where Qc_Choice_Seq = 3 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice Where Qc_Choice_Seq = 4 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice Where Qc_Choice_Seq = 5 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice Where Qc_Choice_Seq = 6 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice Where Qc_Choice_Seq = 7 and Qc_QuestCode = " & intQCode
        ElseIf intAnswerCount = 1 Then
            strSelect = "SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 2 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 1 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 3 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 4 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 5 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 6 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 7 and Qc_QuestCode = " & intQCode
        ElseIf intAnswerCount = 2 Then
            strSelect = "SELECT * FROM Qe_answerChoice Where Qc_Choice_Seq = 3 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 2 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 1 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 4 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 5 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 6 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 7 and Qc_QuestCode = " & intQCode
        ElseIf intAnswerCount = 3 Then
            strSelect = "SELECT * FROM Qe_answerChoice Where Qc_Choice_Seq = 4 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 2 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 3 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 1 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 5 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 6 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 7 and Qc_QuestCode = " & intQCode
        ElseIf intAnswerCount = 4 Then
            strSelect = "SELECT * FROM Qe_answerChoice Where Qc_Choice_Seq = 5 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 3 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 2 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 4 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 1 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 6 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 7 and Qc_QuestCode = " & intQCode
        ElseIf intAnswerCount = 5 Then
            strSelect = "SELECT * FROM Qe_answerChoice Where Qc_Choice_Seq = 5 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 3 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 2 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 4 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 6 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 1 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 7 and Qc_QuestCode = " & intQCode
        Else
            ' Reached when the value is not 0 to 5, such as a count of 8 or more. It uses the
            ' order 5,3,2,4,6,7,1.
            strSelect = "SELECT * FROM Qe_answerChoice Where Qc_Choice_Seq = 5 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 3 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 2 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 4 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 6 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 7 and Qc_QuestCode = " & intQCode & " UNION ALL SELECT * FROM Qe_answerChoice WHERE Qc_Choice_Seq = 1 and Qc_QuestCode = " & intQCode
        End If
        dr = GetReader(APP_CONNECTION_STRING, strSelect)
        Try
            Dim sb As New System.Text.StringBuilder
            intCounter = 0
            Do While dr.Read
                ' Letters are given by read position, not by Qc_Choice_Seq, so under order 2 the
                ' choice with sequence 3 is printed as "A)".
                sb.Append(strLabels(intCounter))
                If CBool(dr("Qc_RightAns")) And blnShowAnswer = True Then
                    sb.Append("<b>*CORRECT* </b>")
                End If
                sb.Append(dr("Qc_ChoiceDesc").ToString & "<br>")
                intCounter += 1
            Loop
            ' A question with no choice rows returns an empty string. The reader is closed in
            ' Finally on every path.
            If sb.ToString = "" Then
                Return ""
            Else
                Return sb.ToString
            End If
        Finally
            dr.Close()
        End Try
    End Function
    ''' <summary>
    ''' Writes the DisplayName of each subkey under the machine-wide Uninstall key to the console,
    ''' one per line. Subkeys without that value print a blank line. When the Uninstall key cannot
    ''' be opened, regKey is Nothing and the loop throws.
    ''' </summary>
    Friend Sub GetInstalledSoftware()
        Const UninstallKeyName As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall" ' <-- The key where the info we want is located
        Using regKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(UninstallKeyName)
            For Each subKeyName As String In regKey.GetSubKeyNames()
                Using subKey As Microsoft.Win32.RegistryKey = regKey.OpenSubKey(subKeyName)
                    Console.WriteLine(subKey.GetValue("DisplayName"))
                End Using
            Next subKeyName
        End Using
    End Sub
    ''' <summary>
    ''' Reports whether the exam is registered, using only the first Qe_Exam row. A Null value
    ''' returns False. No rows leaves the loop, and the Function then returns its default, False.
    ''' Any failure also returns False, and the reader is closed in Finally.
    ''' </summary>
    Friend Function RegisteredExam() As Boolean
        Dim drA As IDataReader = GetReader(APP_CONNECTION_STRING, "SELECT * FROM Qe_Exam")
        Try
            While drA.Read
                If AreSameType(CObj(drA("Qe_ExamRegistered")), varDBNull) Then
                    Return False
                Else
                    Return CBool(drA("Qe_ExamRegistered"))
                End If
            End While
        Catch ex As Exception
            Return False
        Finally
            drA.Close()
        End Try
    End Function
    ''' <summary>
    ''' Adds up the Value of every 'Q' rule with a non-zero value and returns the total as text. It
    ''' reads through GetReaderOleDb, so APP_CONNECTION_STRING must be an OLE DB string here.
    ''' </summary>
    Friend Function GetTotalSatQuestions() As String
        Dim intValue As Integer
        Dim intCountValue As Integer
        Dim len As Integer = 1
        Dim Fillint As Integer
        Dim dr As IDataReader = GetReaderOleDb(APP_CONNECTION_STRING, "SELECT Qe_Rules.Action, Qe_Rules.Value FROM(Qe_Rules)WHERE (((Qe_Rules.Action)='Q') AND ((Qe_Rules.Value)<>0))")
        Try
            While dr.Read
                intValue = CInt(dr("Value"))
                ' Assigning on the first row and adding afterwards gives the same result as
                ' summing from zero. For values 10, 15 and 5 the result is "30".
                If len = 1 Then
                    intCountValue = intValue
                Else
                    intCountValue += intValue
                End If
                len += 1
                Fillint += 1
            End While
            Return CType(intCountValue, String)
        Catch ex As Exception
            ' Any failure while reading gives "0". The reader is still closed in Finally.
            Return "0"
        Finally
            dr.Close()
        End Try
    End Function
    ''' <summary>
    ''' Adds up the Value of the 'Q' rules for one category. Unlike GetTotalSatQuestions, there is
    ''' no non-zero filter, and a failure returns 0.
    ''' </summary>
    Friend Function GetSatQuestionsCountForCategory(ByVal intcat As Integer) As Integer
        Dim dr As IDataReader = GetReader(APP_CONNECTION_STRING, "SELECT Qe_Rules.Action, Qe_Rules.Value FROM(Qe_Rules)WHERE (((Qe_Rules.Action)='Q') AND ((Qe_Rules.Category)=" & intcat & "))")
        Dim intCountValue As Integer = 0
        Dim len As Integer = 1
        Try
            While dr.Read
                Dim intValue As Integer = CInt(dr("Value"))
                If len = 1 Then
                    intCountValue = intValue
                Else
                    intCountValue += intValue
                End If
                len += 1
            End While
            Return intCountValue
        Catch ex As Exception
            Return 0
        Finally
            dr.Close()
        End Try
    End Function
    ''' <summary>
    ''' intQCode is matched against Qq_CatCode and intChCode against Qq_ChapterCode. A failed query
    ''' gives 0 through QueryFunctionInt32.
    ''' </summary>
    Friend Function GetCountFromChapter(ByVal intQCode As Integer, ByVal intChCode As Integer) As Integer
        Dim intCount As Integer = QueryFunctionInt32("SELECT COUNT(*) FROM Qe_QuestionsHead WHERE Qq_ChapterCode = " & intChCode & " AND Qq_CatCode = " & intQCode, APP_CONNECTION_STRING, "Scalar")
        Return intCount
    End Function
    ''' <summary>
    ''' Adds up the Value of every non-zero 'S' rule and also stores each value in TimeValues in
    ''' read order. For values 30 and 45, TimeValues(0) = 30, TimeValues(1) = 45, and 75 is
    ''' returned.
    ''' </summary>
    Friend Function GetSatExamTime() As Integer
        Dim intValue As Integer
        Dim intCountValue As Integer
        Dim len As Integer = 1
        Dim Fillint As Integer
        Dim dr As IDataReader = GetReader(APP_CONNECTION_STRING, "SELECT Qe_Rules.Action, Qe_Rules.Value FROM(Qe_Rules)WHERE (((Qe_Rules.Action)='S') AND ((Qe_Rules.Value)<>0))")
        Try
            While dr.Read
                intValue = CInt(dr("Value"))
                ' TimeValues has 13 slots. A 14th row raises IndexOutOfRangeException, which the
                ' Catch turns into a total of 0, with the earlier slots already filled.
                TimeValues(Fillint) = intValue
                If len = 1 Then
                    intCountValue = intValue
                Else
                    intCountValue += intValue
                End If
                len += 1
                Fillint += 1
            End While
            Return intCountValue
        Catch ex As Exception
            Return 0
        Finally
            dr.Close()
        End Try
    End Function
    ''' <summary>
    ''' Sets APP_EXAM_TOTAL_QUESTIONS to the pretest size, which is half of each non-xxx category's
    ''' Qc_Perc_Of_Questions, rounded, and returns it. The property is reset to 0 first, so repeated
    ''' calls do not add up.
    ''' </summary>
    Public Function PretestQGenerator() As Integer
        Dim drCatQ As IDataReader = GetReader(APP_CONNECTION_STRING, "SELECT * FROM Qe_Category WHERE Qc_Cat_Desc NOT LIKE '%xxx%'")
        APP_EXAM_TOTAL_QUESTIONS = 0
        Do While drCatQ.Read
            ' Math.Round rounds halves to the even neighbour. A value of 15 gives 7.5, which
            ' rounds to 8, while 5 gives 2.5, which rounds to 2.
            Dim dblHalf As Double = CInt(drCatQ("Qc_Perc_Of_Questions")) * 0.5
            APP_EXAM_TOTAL_QUESTIONS += CInt(Math.Round(dblHalf))
            dblHalf = 0
        Loop
        drCatQ.Close()

        Return APP_EXAM_TOTAL_QUESTIONS
    End Function
    ''' <summary>
    ''' The stored FullName is split at "-". The part before the first hyphen is the first name,
    ''' with "@@" turned back into apostrophes. Any failure returns an empty string.
    ''' </summary>
    Friend Function GetUserFirstName() As String
        Try
            Dim strString As String
            Dim strReturn As String
            Dim strCal() As String
            strString = QueryFunctionString("SELECT FullName FROM RegData", APP_DALTATIA_STRING, "Scalar")
            strCal = strString.Split("-")
            strReturn = strCal(0).Replace("@@", "'")
            Return strReturn
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Index 1 is the part between the first and second hyphens. A name with no hyphen has only
    ''' index 0, so the lookup throws and the Catch returns an empty string.
    ''' </summary>
    Friend Function GetUserLastName() As String
        Try
            Dim strString As String
            Dim strReturn As String
            Dim strCal() As String
            strString = QueryFunctionString("SELECT FullName FROM RegData", APP_DALTATIA_STRING, "Scalar")
            strCal = strString.Split("-")
            strReturn = strCal(1).Replace("@@", "'")
            Return strReturn
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Converts the Qe_SSdb text with CBool, so "True" or a non-zero number gives True. Text that
    ''' CBool cannot convert throws and returns False.
    ''' </summary>
    Friend Function HasSat() As Boolean
        Try
            Return CBool(QueryFunctionString("SELECT Qe_SSdb FROM Qe_Exam", APP_CONNECTION_STRING, "Scalar"))
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' True when Qe_LOS has at least one row. A failed count comes back as 0 from
    ''' QueryFunctionInt32 and gives False.
    ''' </summary>
    Friend Function HasLos() As Boolean
        Dim intCntr As Integer
        intCntr = QueryFunctionInt32("SELECT COUNT(*) FROM Qe_LOS", APP_CONNECTION_STRING, "Scalar")
        If intCntr <> 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Counts the questions in categories whose description contains "xxxPRE". A failure while
    ''' reading the categories returns 0.
    ''' </summary>
    Friend Function GetSelreNorPretestCount() As Integer
        Dim AryCategIdx(0) As Integer
        Dim AryCategIdxIncr As Integer = 0
        ' When no category matches, the array keeps its starting {0} and category code 0 is
        ' counted.
        Dim drCategIdx As IDataReader = GetReader(APP_CONNECTION_STRING, "SELECT Qc_CatCode" & " FROM Qe_Category WHERE Qc_Cat_Desc LIKE '%xxxPRE%'")
        Try
            While drCategIdx.Read
                ReDim Preserve AryCategIdx(AryCategIdxIncr)
                AryCategIdx(AryCategIdxIncr) = CInt(drCategIdx("Qc_CatCode"))
                AryCategIdxIncr += 1
            End While
        Catch ex As Exception
            Return 0
        Finally
            drCategIdx.Close()
        End Try

        Dim intCatCounter As Integer
        For intCatCounter = 0 To AryCategIdx.Length - 1
            ' Adds onto whatever APP_EXAM_TOTAL_QUESTIONS already holds. The returned value is
            ' that running total, not only the count from this call.
            APP_EXAM_TOTAL_QUESTIONS += QueryFunctionInt32("SELECT COUNT(*) FROM Qe_QuestionsHead WHERE Qq_CatCode=" & AryCategIdx(intCatCounter), APP_CONNECTION_STRING, "Scalar")
        Next
        Return APP_EXAM_TOTAL_QUESTIONS
    End Function
#End Region

#Region " Features "
    ''' <summary>
    ''' Runs one SQL statement on a new connection. With "Scalar" it returns the first column of the
    ''' first row as text, with "NonQuery" it returns the number of affected rows as text, and any
    ''' other type returns an empty string. Execution errors show a message box with the SQL and the
    ''' stack trace, and then return an empty string.
    ''' </summary>
    Public Function QueryFunctionString(ByVal q_sql As String, ByVal q_ConStr As String, ByVal q_Type As String) As String
        Dim cn As IDbConnection = CreateConnection(q_ConStr)
        Dim cm As IDbCommand = cn.CreateCommand
        ' Open sits outside the Try, so a connection that cannot be opened throws to the caller
        ' without the message box, and the Finally does not run.
        cn.Open()
        Try
            Dim q_cmd As IDbCommand = cm
            With q_cmd
                .CommandText = q_sql
                .Connection = cn
                Select Case q_Type
                    Case "Scalar"
                        ' A Return inside the Try still runs the Finally, so the command is
                        ' disposed and the connection closed on every path past Open.
                        Return CStr(.ExecuteScalar())
                    Case "NonQuery"
                        Return CType(.ExecuteNonQuery(), String)
                    Case Else
                        Return ""
                End Select
            End With
        Catch e As Exception
            MessageBox.Show(q_sql & Environment.NewLine & "Error in QueryFunction:::" & e.Message & ":::" & e.StackTrace, "Error", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        Finally
            cm.Dispose()
            cn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Works like QueryFunctionString but returns an Integer and shows no message. Any execution
    ''' error returns 0, so callers cannot tell a failure from a real zero.
    ''' </summary>
    Public Function QueryFunctionInt32(ByVal q_sql As String, ByVal q_ConStr As String, ByVal q_Type As String) As Integer
        Dim cn As IDbConnection = CreateConnection(q_ConStr)
        Dim cm As IDbCommand = cn.CreateCommand
        cn.Open()
        Try
            Dim q_cmd As IDbCommand = cm
            With q_cmd
                .CommandText = q_sql
                .Connection = cn
                Select Case q_Type
                    Case "Scalar"
                        ' When the query returns no row or a Null value (for example MAX over an
                        ' empty table), CInt throws and the Catch returns 0. A q_Type other than
                        ' the two handled names leaves the Function at its default of 0.
                        QueryFunctionInt32 = CInt(.ExecuteScalar())
                    Case "NonQuery"
                        QueryFunctionInt32 = .ExecuteNonQuery()
                End Select
            End With
        Catch ex As Exception
            Return 0
        Finally
            cm.Dispose()
            cn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Builds the pretest deck in User_Selection_Pretest. If any "xxxPRE" category exists, every
    ''' question in those categories is taken. Otherwise, for each category with a non-zero
    ''' Qc_Perc_Of_Questions that is not "xxxSIM", half that number of questions is taken in reader
    ''' order. Each row gets a random group from 1 to 5, and the rows are then numbered by SeqID in
    ''' group order.
    ''' </summary>
    Public Sub CreateNewPretest()
        Dim intCounter As Short
        'Clean Out Creator Tables
        Dim strSql As String = "DELETE * FROM User_Selection_Pretest"
        ' Deletes every row in the table, for all users, before the new deck is written.
        QueryFunctionString(strSql, APP_DALTATIA_STRING, "NonQuery")
        ' Clears only this user's history for the current product. The product ID is doubled for
        ' apostrophes so it can sit inside the quoted literal.
        strSql = ("DELETE * FROM Pretest_History WHERE User_ID=" & intCurrentUserID _
                        & " AND ProductID='" & Replace(APP_PRODUCT_ID, "'", "''") & "'")
        QueryFunctionString(strSql, APP_DALTATIA_STRING, "NonQuery")
        strSql = "SELECT Qc_CatCode FROM Qe_Category WHERE Qc_Cat_Desc LIKE '%xxxPRE%'"
        Dim drACI As IDataReader = GetReader(APP_CONNECTION_STRING, strSql)
        ' The first Read both tests whether any xxxPRE category exists and positions the reader on
        ' it, so the Do...Loop While processes that row before reading the next one.
        If drACI.Read Then
            Dim drAC As IDataReader
            Do
                ' A separate reader with its own connection is opened per category while drACI
                ' stays open. It is closed after its rows are inserted.
                drAC = GetReader(APP_CONNECTION_STRING, "SELECT Qq_QuestCode,Qq_CatCode FROM Qe_QuestionsHead WHERE Qq_CatCode = " & drACI("Qc_Catcode"))
                While drAC.Read
                    ' DoEvents processes pending window messages, so the forms keep repainting
                    ' during the row-by-row inserts.
                    Application.DoEvents()
                    ' RandomNumber always yields 1 to 5 here, and that value decides where the
                    ' question lands when SeqID is assigned below.
                    strSql = "INSERT INTO User_Selection_Pretest(User_ID,QuestionID, CatCode, RandomAnswerSeq, SelectedAnswers,AnswerCode) VALUES(" _
                                                & intCurrentUserID & "," & drAC("Qq_QuestCode") & "," & drAC("Qq_CatCode") & "," _
                                                & RandomNumber(1, 6) & ", '','')"
                    QueryFunctionString(strSql, APP_DALTATIA_STRING, "NonQuery")

                End While
                drAC.Close()
            Loop While drACI.Read
        Else
            ' This reader found no xxxPRE category, so it is closed and replaced by the percentage
            ' query. The shared Close after the If then closes whichever reader is current.
            drACI.Close()
            strSql = "SELECT Qc_Catcode, Qc_Perc_Of_Questions FROM Qe_Category WHERE Qc_Perc_Of_Questions <> 0 AND Qc_Cat_Desc NOT LIKE '%xxxSIM%'"
            drACI = GetReader(APP_CONNECTION_STRING, strSql)
            While drACI.Read
                Application.DoEvents()
                Dim drAC As IDataReader
                drAC = GetReader(APP_CONNECTION_STRING, "SELECT Qq_QuestCode FROM Qe_QuestionsHead WHERE Qq_CatCode = " & drACI("Qc_Catcode"))
                ' The Double result of the division is converted to the Short loop variable with
                ' banker's rounding. A value of 15 gives 7.5, so 8 questions are taken. A value of
                ' 5 gives 2.5, so 2 are taken.
                For intA As Short = 1 To CInt(drACI("Qc_Perc_Of_Questions")) / 2
                    Application.DoEvents()
                    ' The result of Read is not tested. A category with fewer questions than the
                    ' loop needs leaves the reader past its last row, and reading Qq_QuestCode
                    ' then throws.
                    drAC.Read()
                    strSql = "INSERT INTO User_Selection_Pretest (" & _
                        "User_ID," & _
                        "CatCode," & _
                        "QuestionID, " & _
                            "RandomAnswerSeq, " & _
                            "SelectedAnswers, " & _
                            "AnswerCode) " & _
                         "VALUES(" & intCurrentUserID & "," & drACI("Qc_Catcode") & "," & drAC("Qq_QuestCode") & "," & RandomNumber(1, 6) & ",'','')"
                    QueryFunctionString(strSql, APP_DALTATIA_STRING, "NonQuery")
                Next
                drAC.Close()
            End While
        End If
        drACI.Close()
        ' Rows are read back ordered by their random group from 1 to 5, and SeqID is assigned 1,
        ' 2, 3, and so on in that order. Questions therefore shuffle only between the five groups,
        ' and order within a group follows the database.
        strSql = "SELECT QuestionID FROM User_Selection_Pretest ORDER BY RandomAnswerSeq"
        Dim drSeq As IDataReader = GetReader(APP_DALTATIA_STRING, strSql)
        Do While drSeq.Read
            Application.DoEvents()
            intCounter += 1
            ' Each UPDATE matches on QuestionID alone, so if the same QuestionID appears twice in
            ' the table, a later update overwrites the SeqID of both rows.
            strSql = "UPDATE User_Selection_Pretest SET SeqID = " & CType(intCounter, String) & " WHERE QuestionID = " & CInt(drSeq("QuestionID"))
            QueryFunctionString(strSql, APP_DALTATIA_STRING, "NonQuery")
        Loop
        drSeq.Close()
        ' Stores the number of sequenced questions for BuildHTMLPrint and other readers of
        ' intQuestTotal.
        intQuestTotal = intCounter

    End Sub
    ''' <summary>
    ''' Builds simulated exam 1 in User_Selection_Simulated. For each category with a non-zero
    ''' Qc_Perc_Of_Questions that is not "xxxSIM", that many randomly ordered questions are taken,
    ''' and the rows are then numbered by SeqID in order of their random group.
    ''' </summary>
    Public Sub CreateNewSimulatedExam()
        Dim intCounter As Short 'sequence of question
        Dim intNoQuestion As Short 'number of questions selected per category
        Dim strSql As String
        Dim drSeq As IDataReader
        strSql = "DELETE * FROM User_Selection_Simulated"
        QueryFunctionString(strSql, APP_DALTATIA_STRING, "NonQuery")
        'creates the deck and exam questions
        strSql = "SELECT Qc_CatCode FROM Qe_Category"
        Dim drACI As IDataReader = GetReader(APP_CONNECTION_STRING, strSql)
        ' This first query only checks that Qe_Category has any row. The reader is then closed and
        ' replaced by the filtered percentage query, and an empty category table leaves the deck
        ' empty.
        If drACI.Read Then
            drACI.Close()
            strSql = "SELECT Qc_Catcode, Qc_Perc_Of_Questions FROM Qe_Category WHERE Qc_Perc_Of_Questions <> 0 AND Qc_Cat_Desc NOT LIKE '%xxxSIM%'"
            drACI = GetReader(APP_CONNECTION_STRING, strSql)
            While drACI.Read
                ' Here the percentage field is used directly as the number of questions, with no
                ' halving as in the pretest.
                intNoQuestion = CShort(drACI("Qc_Perc_Of_Questions"))
                Dim drAC As IDataReader

                ' The TOP query sorts by Jet's Rnd with a negative argument, which returns a value
                ' fixed by that argument. Multiplying the current time of day by each question
                ' code gives every row its own key, and the keys change as the clock moves, so TOP
                ' picks a different subset between runs.
                Application.DoEvents()
                'gets the questions for the stated category
                drAC = GetReader(APP_CONNECTION_STRING, "SELECT TOP " & intNoQuestion & " Qq_QuestCode, Qq_CatCode,Qq_ChapterCode" & " FROM Qe_QuestionsHead WHERE Qq_CatCode = " & drACI("Qc_Catcode") & " " _
                    & "ORDER BY Rnd(-10000000*TimeValue(Now())*[Qq_QuestCode])")
                'adds the questions to the user_selection table
                While drAC.Read
                    ' Rows are written with ExamNumber 1 and without ChapterCode. GradeByChapter
                    ' therefore groups this deck by CatCode when blnXXXHasSimExam is False.
                    strSql = "INSERT INTO User_Selection_Simulated(" & _
                            "ExamNumber," & _
                            "CatCode," & _
                            "User_ID," & _
                            "QuestionID, " & _
                                    "RandomAnswerSeq, " & _
                                    "SelectedAnswers, " & _
                                        "AnswerCode) " & _
                                "VALUES(1," & drACI("Qc_Catcode") & "," & _
                                    intCurrentUserID & "," & _
                                    drAC("Qq_QuestCode") & "," & _
                                    RandomNumber(1, 6) & ",'','')"
                    QueryFunctionString(strSql, APP_DALTATIA_STRING, "NonQuery")
                End While
                drAC.Close()

            End While
        End If
        drACI.Close()
        ' Numbering works as in CreateNewPretest: SeqID follows the random group from 1 to 5, and
        ' each update matches on QuestionID.
        strSql = "SELECT QuestionID FROM User_Selection_Simulated ORDER BY RandomAnswerSeq"
        drSeq = GetReader(APP_DALTATIA_STRING, strSql)
        Do While drSeq.Read
            Application.DoEvents()
            intCounter += 1
            strSql = "UPDATE User_Selection_Simulated SET SeqID = " & CType(intCounter, String) & " WHERE QuestionID = " & CInt(drSeq("QuestionID"))
            QueryFunctionString(strSql, APP_DALTATIA_STRING, "NonQuery")
        Loop
        drSeq.Close()
    End Sub
    ''' <summary>
    ''' Fills User_Selection_Simulated with every question of one simulation category, tagged with
    ''' ExamNumber intSimExam and each question's ChapterCode, and then assigns SeqID by random
    ''' group. The table is emptied first, so only this exam remains.
    ''' </summary>
    Public Sub CreateNewXXXSimulatedExam(ByVal intSimCat As Short, ByVal intSimExam As Short)
        Dim intCounter As Short 'sequence of question
        Dim strSql As String
        Dim dr As IDataReader


        strSql = "DELETE * FROM User_Selection_Simulated"
        QueryFunctionString(strSql, APP_DALTATIA_STRING, "NonQuery")
        'creates the deck and exam questions

        dr = GetReader(APP_CONNECTION_STRING, "SELECT Qq_QuestCode,Qq_CatCode,Qq_ChapterCode" & " FROM Qe_QuestionsHead WHERE Qq_CatCode = " & intSimCat)

        Do While dr.Read
            Application.DoEvents()
            ' ChapterCode is stored here, which the chapter-grouped branch of GradeByChapter
            ' relies on.
            strSql = "INSERT INTO User_Selection_Simulated (" & _
                          "User_ID," & _
                          "QuestionID, " & _
                              "CatCode," & _
                              "ChapterCode," & _
                          "ExamNumber, " & _
                              "RandomAnswerSeq, " & _
                              "SelectedAnswers," & _
                              "AnswerCode) VALUES(" & intCurrentUserID & "," & dr("Qq_QuestCode") _
                              & "," & dr("Qq_CatCode") & "," & _
                              dr("Qq_ChapterCode") & "," & intSimExam & "," & RandomNumber(1, 6) & _
                              ", '','')"
            QueryFunctionString(strSql, APP_DALTATIA_STRING, "NonQuery")
        Loop
        dr.Close()
        strSql = "SELECT QuestionID FROM User_Selection_Simulated ORDER BY RandomAnswerSeq"
        Dim drSeq As IDataReader = GetReader(APP_DALTATIA_STRING, strSql)
        Do While drSeq.Read
            Application.DoEvents()
            intCounter += 1
            strSql = "UPDATE User_Selection_Simulated SET SeqID = " & CType(intCounter, String) & " WHERE QuestionID = " & CInt(drSeq("QuestionID"))
            QueryFunctionString(strSql, APP_DALTATIA_STRING, "NonQuery")
        Loop
        drSeq.Close()
    End Sub
    ''' <summary>
    ''' Returns a value from 1 to 5 from a single generator that is shared across calls. Next
    ''' excludes its upper bound of 6, and the min and max arguments do not change the range.
    ''' </summary>
    Public Function RandomNumber(ByVal min As Integer, ByVal max As Integer) As Integer
        'by making Generator static, we preserve the same instance between calls
        '(i.e., do not create new instances with the same seed over and over)
        Dim intNumber As Integer
        ' A Static local is created on the first call and kept for the life of the program, so
        ' repeated calls continue one random sequence. Its seed is the millisecond of the first
        ' call.
        Static Generator As Random = New Random(System.DateTime.Now.Millisecond)

        intNumber = Generator.Next(1, 6)
        Return intNumber
    End Function
    ''' <summary>
    ''' Opens an OleDb connection and returns a reader over p_Sql. The caller owns the reader, and
    ''' closing it also closes the connection. The connection string must be an OLE DB string.
    ''' </summary>
    Public Function GetReaderOleDb(ByVal p_ConnStr As String, ByVal p_Sql As String) As OleDb.OleDbDataReader
        Dim q_cn As OleDb.OleDbConnection
        Dim q_cm As OleDb.OleDbCommand
        q_cn = New OleDb.OleDbConnection(p_ConnStr)
        q_cm = New OleDb.OleDbCommand(p_Sql)
        q_cn.Open()

        Dim q_cmd As OleDb.OleDbCommand = q_cm
        With q_cmd
            .CommandText = p_Sql
            .Connection = q_cn
            ' CloseConnection ties the connection's life to the reader, so no separate connection
            ' reference has to be kept.
            Return .ExecuteReader(CommandBehavior.CloseConnection)
        End With

    End Function
    ''' <summary>
    ''' Like GetReaderOleDb, but the connection type comes from CreateConnection, so either database
    ''' can be read. The caller must close the returned reader to release the connection.
    ''' </summary>
    Public Function GetReader(ByVal p_ConnStr As String, ByVal p_Sql As String) As IDataReader
        Dim q_cn As IDbConnection
        Dim q_cm As IDbCommand
        q_cn = CreateConnection(p_ConnStr)
        q_cm = q_cn.CreateCommand

        ' A connection just created by CreateConnection starts Closed, so it is opened on every
        ' call.
        If q_cn.State = ConnectionState.Closed Then

            q_cn.Open()

        End If

        Dim q_cmd As IDbCommand = q_cm

        With q_cmd
            .CommandText = p_Sql
            .Connection = q_cn
            Return .ExecuteReader(CommandBehavior.CloseConnection)
        End With

    End Function
    ''' <summary>
    ''' Any string containing "microsoft.jet.oledb", in any letter case, gets an OleDbConnection, as
    ''' APP_DALTATIA_STRING does. Every other string is handed to SqlConnection. A Nothing string
    ''' throws at ToLower.
    ''' </summary>
    Public Function CreateConnection(ByVal connString As String) As IDbConnection
        If connString.ToLower.IndexOf("microsoft.jet.oledb") > -1 Then
            Return New OleDb.OleDbConnection(connString)
        Else
            Return New SqlClient.SqlConnection(connString)
        End If
    End Function
    ''' <summary>
    ''' Closes a reader if one was given, so callers can pass a variable that is still Nothing.
    ''' </summary>
    Public Sub DisposeReader(ByVal reader As IDataReader)
        If Not reader Is Nothing Then
            reader.Close()
        End If
    End Sub
    ''' <summary>
    ''' Compares the runtime types exactly, with no inheritance check, so a value's type has to
    ''' match obj2's type itself. Nothing on either side gives False. The callers use it with
    ''' varDBNull to detect Null fields.
    ''' </summary>
    Public Function AreSameType(ByVal obj1 As Object, ByVal obj2 As Object) As Boolean
        'helper function to see if two objects are of the same type
        If obj1 Is Nothing OrElse obj2 Is Nothing OrElse obj1.GetType Is obj2.GetType = False Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Counts occurrences that do not overlap, left to right. For "aaaa" and "aa", matches are
    ''' found at 0 and 2, giving 2. With an empty searchFor, IndexOf keeps returning the same
    ''' position, so the loop does not end.
    ''' </summary>
    Public Function CountMatches(ByVal stringToSearch As String, ByVal searchFor As String) As Integer
        'helper function to count how many times a string appears within a string
        Dim intLocation As Integer = 0
        Dim intCount As Integer = 0
        Do
            intLocation = stringToSearch.IndexOf(searchFor, intLocation)
            If intLocation <> -1 Then
                intCount += 1
                ' Skipping past the whole match is what keeps the matches from overlapping.
                intLocation += searchFor.Length
            End If
        Loop Until intLocation = -1
        Return intCount
    End Function
    ''' <summary>
    ''' Sets the UI culture of the calling thread only. An unknown culture name shows a message and
    ''' leaves the current culture in place.
    ''' </summary>
    Public Sub SetUICulture(ByVal culture As String)

        ' Here we actually set the new UI culture for the application.

        Try
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(culture)

        Catch Exp As System.Exception

            MessageBox.Show("Locale '" & culture & "' isn't supported", "Error", _
                                 MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub
    Public Function GetXMLNodeValue(ByVal strXMLName As String, ByVal nodeName As String) As String
        Dim xmlReturn As Xml.XmlDocument = New Xml.XmlDocument()
        Dim xmlNodeList As Xml.XmlNodeList
        ' With no resolver, external resources such as DTDs and entities are not fetched while the
        ' file loads.
        xmlReturn.XmlResolver = Nothing
        xmlReturn.Load(strXMLName)
        xmlNodeList = xmlReturn.GetElementsByTagName(nodeName)
        ' Returns the inner XML of the first element with that tag. When no element matches, the
        ' list has no item 0 and the call throws. Load errors also reach the caller.
        Return xmlNodeList(0).InnerXml
    End Function
    ''' <summary>
    ''' Reads the whole file as text. ErrInfo is never written, and a missing or locked file throws
    ''' to the caller.
    ''' </summary>
    Public Function GetFileContents(ByVal FullPath As String, Optional ByRef ErrInfo As String = "") As String
        Dim strContents As String
        Dim objReader As IO.StreamReader

        objReader = New IO.StreamReader(FullPath)
        strContents = objReader.ReadToEnd()
        objReader.Close()
        Return strContents
    End Function
    ''' <summary>
    ''' Overwrites or creates the file with strData. It returns True after a write that succeeds,
    ''' and throws otherwise rather than returning False.
    ''' </summary>
    Public Function SaveTextToFile(ByVal strData As String, ByVal FullPath As String, Optional ByVal ErrInfo As String = "") As Boolean
        Dim bAns As Boolean = False
        Dim objReader As IO.StreamWriter
        objReader = New IO.StreamWriter(FullPath)
        objReader.Write(strData)
        objReader.Close()
        bAns = True
        Return bAns
    End Function
    ''' <summary>
    ''' Demands unrestricted file access through code access security. A refused demand returns
    ''' False, and a demand that succeeds returns True.
    ''' </summary>
    Public Function IsFilePermissionGranted() As Boolean
        Dim fpRead As System.Security.Permissions.FileIOPermission
        Try
            fpRead = New System.Security.Permissions.FileIOPermission(Security.Permissions.PermissionState.Unrestricted)
            fpRead.Demand()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#Region " LogFile "
    ''' <summary>
    ''' CreateText makes Debug.log empty, creating it or truncating it. The EngineFiles folder must
    ''' already exist.
    ''' </summary>
    Public Sub CreateLogFile()

        Dim sw As IO.StreamWriter
        sw = IO.File.CreateText(APP_DATA_PATH + "\EngineFiles\Debug.log")
        sw.Close()
    End Sub
    ''' <summary>
    ''' Appends arg exactly as given. No line break is added, so callers include their own.
    ''' </summary>
    Public Sub WriteToLog(ByVal arg As String)
        Dim sw As IO.StreamWriter
        sw = New IO.StreamWriter(APP_DATA_PATH + "\EngineFiles\Debug.log", True)
        sw.Write(arg)
        sw.Close()
    End Sub
#End Region

    Public Sub ShowMsg(ByVal strMess As String)
        MessageBox.Show(strMess)
    End Sub
    ''' <summary>
    ''' Rebuilds this user's Simulated_Results_By_Chapter rows for one product and mode. Each group
    ''' gets correct, wrong and not-answered counts and a description with the xxx prefixes removed.
    ''' In "Simulated" mode it groups User_Selection_Simulated by ChapterCode or CatCode. In any
    ''' other mode it groups Adaptive_Priority by CatCode, using priorities 3, 2 and 1 for the three
    ''' counts.
    ''' </summary>
    Public Sub GradeByChapter(ByVal strTestMode As String)
        Dim intCorrectLoc As Short
        Dim intWrongLoc As Short
        Dim intNRLoc As Short
        Dim intCntr As Integer = 1
        Dim strSQL As String
        Dim strChDesc As String = ""
        Dim strDrQS As String
        Dim drQA As IDataReader
        Dim strProductID As String = Replace(APP_PRODUCT_ID, "'", "''")
        Dim strMode As String = Replace(strTestMode, "'", "''")

        'Clean Data
        QueryFunctionString("DELETE * FROM Simulated_Results_By_Chapter WHERE User_ID=" & intCurrentUserID & " AND Product_ID='" & strProductID & "' AND Mode='" & strMode & "'", APP_DALTATIA_STRING, "NonQuery")
        ' Results for this user, product and mode are deleted just before this line, so repeated
        ' grading replaces rows rather than adding them. Any strTestMode other than exactly
        ' "Simulated" takes the adaptive branch.
        If strTestMode = "Simulated" Then
            If blnXXXHasSimExam Then
                ' Unanswered rows still hold an empty AnswerCode, so they are marked 'N' first and
                ' then counted with the not-answered rows.
                QueryFunctionString("UPDATE User_Selection_Simulated SET AnswerCode = 'N' WHERE AnswerCode=''", APP_DALTATIA_STRING, "NonQuery")
                ' GROUP BY with ORDER BY yields each chapter once in ascending order. The three
                ' COUNT queries below count all rows in the table, not only this user's.
                strDrQS = "SELECT ChapterCode FROM User_Selection_Simulated GROUP BY ChapterCode ORDER BY ChapterCode"
                drQA = GetReader(APP_DALTATIA_STRING, strDrQS)
                Do While drQA.Read
                    intCorrectLoc = QueryFunctionInt32("SELECT Count(*) FROM User_Selection_Simulated WHERE AnswerCode='C' AND ChapterCode=" & CInt(drQA("ChapterCode")), APP_DALTATIA_STRING, "Scalar")
                    intWrongLoc = QueryFunctionInt32("SELECT Count(*) FROM User_Selection_Simulated WHERE AnswerCode='W' AND ChapterCode=" & CInt(drQA("ChapterCode")), APP_DALTATIA_STRING, "Scalar")
                    intNRLoc = QueryFunctionInt32("SELECT Count(*) FROM User_Selection_Simulated WHERE AnswerCode='N' AND ChapterCode=" & CInt(drQA("ChapterCode")), APP_DALTATIA_STRING, "Scalar")
                    strDrQS = "SELECT Qc_Chapter_Desc FROM Qe_Chapters WHERE Qc_ChapterCode = " & CInt(drQA("ChapterCode"))
                    strChDesc = QueryFunctionString(strDrQS, APP_CONNECTION_STRING, "Scalar")
                    ' All four prefix spellings are removed so the printed description carries no
                    ' marker, and apostrophes are doubled so the text fits in the quoted INSERT.
                    strChDesc = strChDesc.Replace("xxxPre|", "")
                    strChDesc = strChDesc.Replace("xxxSim|", "")
                    strChDesc = strChDesc.Replace("xxxPRE|", "")
                    strChDesc = strChDesc.Replace("xxxSIM|", "")
                    strChDesc = strChDesc.Replace("'", "''")
                    ' In both simulated branches the ChapterCode column receives intCntr, a
                    ' running number from 1, not the real chapter or category code. The adaptive
                    ' branch stores the real CatCode instead.
                    strSQL = ("INSERT INTO Simulated_Results_By_Chapter(User_ID,Product_ID,ChapterCode,Correct,Wrong,NotAnswered,ChapterDesc,Mode)" _
                                             & " VALUES(" & intCurrentUserID & ",'" & strProductID & "'," & intCntr & "," & CType(intCorrectLoc, String) _
                                             & "," & CType(intWrongLoc, String) _
                                             & "," & CType(intNRLoc, String) & ",'" _
                                             & strChDesc & "','" & strMode & "')")

                    QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                    intCntr += 1
                Loop
            Else
                QueryFunctionString("UPDATE User_Selection_Simulated SET AnswerCode = 'N' WHERE AnswerCode=''", APP_DALTATIA_STRING, "NonQuery")
                strDrQS = "SELECT CatCode FROM User_Selection_Simulated GROUP BY CatCode ORDER BY CatCode"
                drQA = GetReader(APP_DALTATIA_STRING, strDrQS)
                Do While drQA.Read
                    intCorrectLoc = QueryFunctionInt32("SELECT Count(*) FROM User_Selection_Simulated WHERE AnswerCode='C' AND CatCode=" & CInt(drQA("CatCode")), APP_DALTATIA_STRING, "Scalar")
                    intWrongLoc = QueryFunctionInt32("SELECT Count(*) FROM User_Selection_Simulated WHERE AnswerCode='W' AND CatCode=" & CInt(drQA("CatCode")), APP_DALTATIA_STRING, "Scalar")
                    intNRLoc = QueryFunctionInt32("SELECT Count(*) FROM User_Selection_Simulated WHERE AnswerCode='N' AND CatCode=" & CInt(drQA("CatCode")), APP_DALTATIA_STRING, "Scalar")
                    strDrQS = "SELECT Qc_Cat_Desc FROM Qe_Category WHERE Qc_CatCode = " & CInt(drQA("CatCode"))
                    strChDesc = QueryFunctionString(strDrQS, APP_CONNECTION_STRING, "Scalar")
                    strChDesc = strChDesc.Replace("xxxPre|", "")
                    strChDesc = strChDesc.Replace("xxxSim|", "")
                    strChDesc = strChDesc.Replace("xxxPRE|", "")
                    strChDesc = strChDesc.Replace("xxxSIM|", "")
                    strChDesc = strChDesc.Replace("'", "''")
                    strSQL = ("INSERT INTO Simulated_Results_By_Chapter(User_ID,Product_ID,ChapterCode,Correct,Wrong,NotAnswered,ChapterDesc,Mode)" _
                                             & " VALUES(" & intCurrentUserID & ",'" & strProductID & "'," & intCntr & "," & CType(intCorrectLoc, String) _
                                             & "," & CType(intWrongLoc, String) _
                                             & "," & CType(intNRLoc, String) & ",'" _
                                             & strChDesc & "','" & strMode & "')")

                    QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                    intCntr += 1
                Loop
            End If
        Else
            ' This marks unanswered adaptive rows as 'N', but the counts in this branch come from
            ' Adaptive_Priority, filtered by product and user.
            QueryFunctionString("UPDATE User_Selection_Adaptive SET AnswerCode = 'N' WHERE AnswerCode=''", APP_DALTATIA_STRING, "NonQuery")
            strDrQS = "SELECT CatCode FROM Adaptive_Priority WHERE ProductID='" & strProductID & "' AND User_ID=" & intCurrentUserID & " GROUP BY CatCode ORDER BY CatCode"
            drQA = GetReader(APP_DALTATIA_STRING, strDrQS)
            Do While drQA.Read
                ' Priority 3 rows are written as Correct, priority 2 as Wrong and priority 1 as
                ' NotAnswered.
                intCorrectLoc = QueryFunctionInt32("SELECT Count(*) FROM Adaptive_Priority WHERE Priority=3 AND CatCode=" & CInt(drQA("CatCode")) & " AND ProductID='" & strProductID & "' AND User_ID=" & intCurrentUserID, APP_DALTATIA_STRING, "Scalar")
                intWrongLoc = QueryFunctionInt32("SELECT Count(*) FROM Adaptive_Priority WHERE Priority=2 AND CatCode=" & CInt(drQA("CatCode")) & " AND ProductID='" & strProductID & "' AND User_ID=" & intCurrentUserID, APP_DALTATIA_STRING, "Scalar")
                intNRLoc = QueryFunctionInt32("SELECT Count(*) FROM Adaptive_Priority WHERE Priority=1 AND CatCode=" & CInt(drQA("CatCode")) & " AND ProductID='" & strProductID & "' AND User_ID=" & intCurrentUserID, APP_DALTATIA_STRING, "Scalar")
                strDrQS = "SELECT Qc_Cat_Desc FROM Qe_Category WHERE Qc_CatCode = " & CInt(drQA("CatCode"))
                strChDesc = QueryFunctionString(strDrQS, APP_CONNECTION_STRING, "Scalar")
                strChDesc = strChDesc.Replace("xxxPre|", "")
                strChDesc = strChDesc.Replace("xxxSim|", "")
                strChDesc = strChDesc.Replace("xxxPRE|", "")
                strChDesc = strChDesc.Replace("xxxSIM|", "")
                strChDesc = strChDesc.Replace("'", "''")
                strSQL = ("INSERT INTO Simulated_Results_By_Chapter(User_ID,Product_ID,ChapterCode,Correct,Wrong,NotAnswered,ChapterDesc,Mode)" _
                                         & " VALUES(" & intCurrentUserID & ",'" & strProductID & "'," & CInt(drQA("CatCode")) & "," & CType(intCorrectLoc, String) _
                                         & "," & CType(intWrongLoc, String) _
                                         & "," & CType(intNRLoc, String) & ",'" _
                                         & strChDesc & "','" & strMode & "')")

                QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")

            Loop
        End If
        ' The single grouping reader is closed once, after whichever branch opened it.
        drQA.Close()
    End Sub
    ''' <summary>
    ''' Produces a printable HTML page of questions. The set is the IDs in User_Selection_Adaptive,
    ''' or every noted question outside xxx categories when APP_NOTES_FROM_MAIN is set. Each
    ''' question shows its category, optional subcategory, optional scenario, question text, answers
    ''' (with the correct ones marked when ShowCorrectAnswer is set) and optional explanation. Text
    ''' is passed through Print_HTML_Maker so "///image=..." markers become image tags.
    ''' </summary>
    Public Function BuildHTMLPrint(ByVal Scenarios As Boolean, ByVal ShowCorrectAnswer As Boolean, ByVal bSimShowExplanation As Boolean) As String
        Dim dr As IDataReader
        Dim intIDCount As Short
        Dim intQuestCount As Short
        Dim iLen As Integer
        Dim strSqlXX As String = ""
        Dim strSqlIn As String
        Dim bHasScen As Boolean = False
        Dim pQCode As Integer
        Dim HTMLstring As String = ""
        Dim ScenPath As String
        Dim intScen As Integer
        Dim ScenContent As String = ""
        Dim strScenId As String = ""
        Dim intTagStart As Integer
        Dim intTagEnd As Integer
        Dim intToRemove As Integer
        Dim strProductName As String = ""
        Dim idrScen As IDataReader
        Dim strQuestionType As String
        Dim nnnullDB As String

        'Beginning HTML Tags and Content
        HTMLstring += "<html><head><title>Questions for " + APP_EXAM_NAME + "</title>"
        HTMLstring += "<style>"
        HTMLstring += ".normal {font-family: Verdana, Arial, Helvetica, sans-serif; font-size: 10pt; color: #000000;}"
        HTMLstring += ".light {font-family: Verdana, Arial, Helvetica, sans-serif; font-size: 8pt; color: #c0c0c0;}"
        HTMLstring += ".heading {font-family: Verdana, Arial, Helvetica, sans-serif; font-size: 12pt; font-weight: Bold; color: #000000;}"
        HTMLstring += ".indent {padding-left: 35px; padding-top: 2px;}"
        HTMLstring += "</style></head>"

        HTMLstring += "<body><table width=""700""><tr><td>"
        HTMLstring += "<font class=""normal"">"
        HTMLstring += "<font class=""heading"">Questions for " & APP_EXAM_NAME & "</font><br><br><hr><br><br>"

        'Builds the list of the selected question IDs
        strSqlIn = " WHERE a.Qq_QuestCode IN("
        ' The selected IDs are joined into an IN (...) list for the query that is not note based.
        idrScen = GetReader(APP_DALTATIA_STRING, "SELECT QuestionID FROM User_Selection_Adaptive")
        Do While idrScen.Read
            intIDCount += 1
            ' A comma is left off only when the running count equals intQuestTotal. For IDs 4, 9
            ' and 12 with intQuestTotal = 3, the list is "4,9,12", so it is well formed only when
            ' intQuestTotal matches the row count.
            strSqlIn += CStr(idrScen("QuestionID")).Trim & IIf(intIDCount = intQuestTotal, "", ",")
        Loop
        strSqlIn += ")"
        idrScen.Close()

        'SQL including the notes ability
        If APP_NOTES_FROM_MAIN Then
            ' The notes query ignores the IN list. A question with several notes appears once per
            ' note because of the join on Qe_UserNotes.
            strSqlXX = "SELECT a.Qq_QuestCode, a.Qq_ScenarioID, a.Qq_Quest_Desc, b.Qc_Cat_Desc, a.Qq_Explanation, a.Qq_TypeCode, Qe_Chapters.Qc_Chapter_Desc" _
                & ",qq.Qn_noteDesc" _
                & " FROM ((Qe_QuestionsHead AS a" _
                & " LEFT JOIN Qe_category AS b" _
                & " ON a.Qq_CatCode = b.Qc_CatCode)" _
                & " LEFT JOIN Qe_Chapters" _
                & " ON a.Qq_ChapterCode = Qe_Chapters.Qc_ChapterCode)" _
                & "  LEFT JOIN Qe_UserNotes qq on a.Qq_QuestCode=qq.Qn_QuestCode" _
                & " WHERE A.Qq_QuestCode in (SELECT Qn_QuestCode FROM Qe_usernotes) AND b.Qc_Cat_Desc NOT LIKE '%xxx%'"

        Else
            strSqlXX = "SELECT a.Qq_QuestCode, a.Qq_ScenarioId, a.Qq_Quest_Desc, b.Qc_Cat_Desc, a.Qq_Explanation, a.Qq_TypeCode, Qe_Chapters.Qc_Chapter_Desc" _
                & " FROM ((Qe_QuestionsHead AS a" _
                & " LEFT JOIN Qe_category AS b" _
                & " ON a.Qq_CatCode = b.Qc_CatCode)" _
                & " LEFT JOIN Qe_Chapters" _
                & " ON a.Qq_ChapterCode = Qe_Chapters.Qc_ChapterCode) " _
                & strSqlIn
        End If

        dr = GetReader(APP_CONNECTION_STRING, strSqlXX)

        ' intScen remembers the last scenario printed, so consecutive questions that share a
        ' scenario print its content only with the first of them.
        intScen = -1
        pQCode = 0

        'cycle through the questions and bring everything needed
        While dr.Read
            intQuestCount += 1
            printQID = CType(dr("Qq_QuestCode"), Integer)

            pQCode = CType(dr("Qq_ScenarioId"), Integer)
            'Check for Scenarios
            bHasScen = False

            ' A scenario ID of 0 means none. Scenario content is loaded only when Scenarios is
            ' True, and bHasScen is reset for every question so only a new scenario is printed.
            If pQCode <> intScen Then
                If pQCode <> 0 Then
                    If Scenarios = True Then
                        bHasScen = True
                        intScen = pQCode
                        strScenId = QueryFunctionString("SELECT Qs_ScenarioPath FROM Qe_ScenarioContent WHERE Qs_ScenarioId = " & intScen, APP_CONNECTION_STRING, "Scalar")

                        ' The scenario file sits under Data\<exam name>\Scenario and its name
                        ' comes from Qs_ScenarioPath.
                        ScenPath = APP_DATA_PATH & "\Data\" & APP_EXAM_NAME & "\Scenario\" & strScenId
                        ScenContent = GetFileContents(ScenPath)
                        intToRemove = 0
                        iLen = ScenContent.Length
                        ' Text before "<body>" is removed except for the single character just
                        ' before it, and everything from "</body>" onward is cut. A file without
                        ' "</body>" makes IndexOf return -1, and the Remove call throws.
                        intTagStart = ScenContent.IndexOf("<body>")
                        If intTagStart >= 0 Then
                            ScenContent = ScenContent.Remove(0, intTagStart - 1)
                        End If
                        iLen = ScenContent.Length
                        intTagEnd = ScenContent.IndexOf("</body>")
                        intToRemove = iLen - intTagEnd
                        ScenContent = ScenContent.Remove(intTagEnd, intToRemove)
                        ScenContent = ScenContent.Replace("<center>", "")
                        ScenContent = ScenContent.Replace("</center>", "")
                        ScenContent = ScenContent.Replace("<body>", "")
                        ScenContent = ScenContent.Replace(vbCrLf, "")

                        'a bit of string manipulation for dealing with graphics and then printing to the htm file
                        ScenContent = Trim(ScenContent)
                        ' All double quotes are removed here, and only the first image is given a
                        ' quoted path again below.
                        ScenContent = ScenContent.Replace("""", "")
                        strProductName = APP_EXAM_NAME

                        ' The first src gets an absolute path, and a closing quote is added after
                        ' the first .png, .jpg or .bmp found. For <img src="map.png">, quotes are
                        ' first stripped to <img src=map.png>, and this turns it into <img
                        ' src="<APP_DATA_PATH>\Data\<exam>\Scenario\map.png">.
                        If ScenContent.IndexOf("<img src=") <> -1 Then
                            iLen = ScenContent.Length
                            intTagStart = ScenContent.IndexOf("<img src=")
                            ScenContent = ScenContent.Insert(intTagStart + 9, """" & APP_DATA_PATH & "\Data\" & strProductName & "\Scenario\")
                            iLen = ScenContent.Length
                            If ScenContent.IndexOf(".png") <> -1 Then
                                intTagEnd = ScenContent.IndexOf(".png")
                                ScenContent = ScenContent.Insert(intTagEnd + 4, """")
                            ElseIf ScenContent.IndexOf(".jpg") <> -1 Then
                                intTagEnd = ScenContent.IndexOf(".jpg")
                                ScenContent = ScenContent.Insert(intTagEnd + 4, """")
                            ElseIf ScenContent.IndexOf(".bmp") <> -1 Then
                                intTagEnd = ScenContent.IndexOf(".bmp")
                                ScenContent = ScenContent.Insert(intTagEnd + 4, """")
                            End If
                        End If
                    End If
                End If
            End If

            Dim strCat As String = CType(dr("Qc_Cat_Desc"), String)
            ' A Null chapter becomes the text "0", which the check below treats as having no
            ' subcategory. A chapter whose description is literally "0" is hidden the same way.
            Dim strResource As String = CType(IIf(IsDBNull(dr("Qc_Chapter_Desc")), 0, dr("Qc_Chapter_Desc")), String)

            'Print question and Add Answer Table Based on the Ansewer Type
            HTMLstring += "<b>Question: " + CType(intQuestCount, String) + "</b><font class=""light"">" & " (QID: " & CType(dr("Qq_QuestCode"), String) & ")" + "</font>"
            HTMLstring += "<div class=""indent""><b>Category: </b>" + strCat + ""

            If strResource <> "0" Then
                HTMLstring += "<br><b>" & "SubCategory: " & "</b>" + strResource
            End If

            If bHasScen = True Then
                HTMLstring += "<br><br><b>" & "Scenario: " & "</b><br>" + ScenContent & "<br>"
            End If

            HTMLstring += "<br><br><b>"

            HTMLstring += "Question:" + "</b><br>" + Print_HTML_Maker(CType(dr("Qq_Quest_Desc"), String)) + "<br><br>"
            ' The answer block comes from CheckAllAnswerTableForNote, which runs another query per
            ' question.
            HTMLstring += (Print_HTML_Maker(CheckAllAnswerTableForNote(CType(dr("Qq_QuestCode"), Integer), ShowCorrectAnswer)))

            If bSimShowExplanation Then
                ' Comparing type names with the type of varDBNull detects a Null explanation,
                ' which is then left out.
                nnnullDB = dr("Qq_Explanation").GetType.ToString
                strQuestionType = varDBNull.GetType.ToString
                If Not nnnullDB = strQuestionType Then
                    HTMLstring += "<br><b>Explanation: </b>" + Print_HTML_Maker(CType(dr("Qq_Explanation"), String)) + "<br><br>"
                End If
            End If

            HTMLstring += "</div>"
        End While

        If Not dr Is Nothing Then
            dr.Close()
        End If

        HTMLstring += "</td></tr></table></body></html>"

        'Final purify of the raw HTML
        If HTMLstring.ToUpper.IndexOf("@@") <> -1 Then
            ' Turns back into apostrophes the "@@" placeholders that UpdateRegistrationDetails
            ' writes in place of apostrophes.
            HTMLstring = HTMLstring.Replace("@@", "'")
        End If
        ' Replace with a binary compare turns each carriage return into <br>, so stored line
        ' breaks survive in the HTML.
        HTMLstring = Replace(HTMLstring, vbCr, "<br>", 1, -1, CompareMethod.Binary)
        ' Only uppercase "HREF" is split, so those attributes no longer form links in the printed
        ' page. Lowercase href is left as it is.
        HTMLstring = HTMLstring.Replace("HREF", "HR EF")
        HTMLstring = "" & HTMLstring & ""

        Return HTMLstring
    End Function
    ''' <summary>
    ''' Converts question text that contains "///...///" pairs into HTML. Text before an opening
    ''' marker is followed by "&lt;BR&gt;&lt;BR&gt;", and text after the last marker is appended as
    ''' is. A segment between markers is appended raw, or as an &lt;img&gt; tag sized from the
    ''' actual file when it contains "image". For example, "Look ///image=a.gif/// here" becomes
    ''' "Look &lt;BR&gt;&lt;BR&gt;", then an img tag for Images\a.gif, then " here".
    ''' </summary>
    Public Function Print_HTML_Maker(ByVal strLine As String) As String
        Dim sb As New System.Text.StringBuilder(1030)
        Dim strNoDrive As String = ""
        Dim iLastPos As Integer
        Dim bOpen As Boolean = False
        Dim strContent As String
        Dim strImage As String
        Dim HalfPoint As Integer
        Dim FullPoint As Integer
        Dim SpotCheck As Integer
        Dim imgHeight As Integer = 400
        Dim img As Bitmap
        Dim strImagePath As String = ""
        strContent = ""
        bOpen = False
        strImage = ""
        strImage = "<html><body>"
        HalfPoint = 0
        FullPoint = 0
        SpotCheck = 0
        iLastPos = 0
        ' Each pass finds the next "///". Markers alternate between opening and closing, tracked
        ' by bOpen. iLastPos marks where text not yet copied begins, and HalfPoint marks where the
        ' next search begins.
        While HalfPoint < strLine.Length
            FullPoint = strLine.IndexOf("///", HalfPoint)
            If FullPoint = -1 Then
                sb.Append(strLine.Substring(iLastPos, strLine.Length - iLastPos))
                Exit While
            Else
                If bOpen = False Then
                    bOpen = True
                    SpotCheck = FullPoint
                Else
                    bOpen = False
                    If SpotCheck > -1 Then
                        strContent = strLine.Substring(SpotCheck + 3, FullPoint - SpotCheck - 3)

                        ' The file name is whatever follows the last "/", or the first "=" when
                        ' there is no slash, so "image=a.gif" gives "a.gif".
                        If strContent.IndexOf("image") <> -1 Then
                            If strContent.IndexOf("/") <> -1 Then
                                strImage = strContent.Substring(strContent.LastIndexOf("/") + 1)
                            Else
                                strImage = strContent.Substring(strContent.IndexOf("=") + 1)
                            End If
                            Try
                                strImagePath = APP_DATA_PATH & "\Data\" & APP_EXAM_NAME & "\Images\" & strImage
                                ' This tag without a size is set before the file is opened. If
                                ' loading fails, this tag is what gets appended after the error
                                ' message.
                                strContent = ("<br><br> <img src ='" & strImagePath & "'><br><br>")
                                img = Bitmap.FromFile(strImagePath)
                                imgHeight += (img.Height * 15) + 50
                                ' On success the tag is rebuilt with the real pixel height and
                                ' width, and the bitmap is disposed so the file is released.
                                strContent = ("<br><img src ='" & strImagePath & "' height=" & img.Height & " width=" & img.Width & "><br>")
                                img.Dispose()
                            Catch Ex As Exception
                                If strImagePath.IndexOf("Images\") <> -1 Then
                                    strImagePath = strImagePath.Replace("Images\", "")
                                End If

                                ' The path shown drops "Images\". printQID identifies the question
                                ' being printed, as set by BuildHTMLPrint.
                                MessageBox.Show("Image Error: QID" & printQID & " Name: " & strImagePath)
                            End Try
                        End If

                        sb.Append(strContent)
                        SpotCheck = 0
                    End If
                End If
            End If

            ' On an opening marker, the plain text since the last marker is copied before the
            ' segment is handled on a later pass.
            If bOpen = True Then
                sb.Append(strLine.Substring(iLastPos, FullPoint - iLastPos) & "<BR><BR>")
            End If
            ' Both positions move just past the three-character marker.
            iLastPos = FullPoint + 3
            HalfPoint = FullPoint + 3
        End While
        strNoDrive = sb.ToString
        If strNoDrive.Length > 0 Then
            ' Carriage returns become <br> and the result is trimmed. An empty result is returned
            ' unchanged.
            strNoDrive = Replace(strNoDrive, vbCr, "<br>", 1, -1, CompareMethod.Binary).Trim()
        End If
        Return strNoDrive
    End Function
    ''' <summary>
    ''' Chooses the answer renderer from the question's Qq_TypeCode. Essay and fill-in-the-blanks
    ''' questions show an answer only when CorrectAnswer is True. Interactive questions read
    ''' Qq_InteractiveCode to pick one of three renderers. Any other code, or a failed lookup that
    ''' gives 0, returns an empty string.
    ''' </summary>
    Public Function CheckAllAnswerTableForNote(ByVal intQCode As Integer, ByVal CorrectAnswer As Boolean) As String
        Dim intQType As Integer
        intQType = QueryFunctionInt32("SELECT Qq_TypeCode FROM Qe_QuestionsHead WHERE Qq_QuestCode = " & intQCode, APP_CONNECTION_STRING, "Scalar")
        If intQType = QuestionType.MultipleChoice Then
            Return GetAllAnswersForNoteChoice(intQCode, CorrectAnswer)
        ElseIf intQType = QuestionType.Essay Or intQType = QuestionType.Fill_In_the_Blanks Then
            ' When CorrectAnswer is False this If is skipped and the Function falls through to
            ' return an empty string.
            If CorrectAnswer Then
                Return CType(IIf(CorrectAnswer, GetAllAnswersForNoteEssay(intQCode), CorrectAnswer), String)
            End If
        ElseIf intQType = QuestionType.Interactive Then
            ' intQType is reused to hold the interactive subtype.
            intQType = QueryFunctionInt32("SELECT Qq_InteractiveCode FROM Qe_QuestionsHead WHERE Qq_QuestCode = " & intQCode, APP_CONNECTION_STRING, "Scalar")
            Select Case intQType
                Case InteractiveType.OrderedList
                    Return GetAllAnswersForNoteInter(intQCode, CorrectAnswer)
                Case InteractiveType.OrderedTree
                    Return GetAllAnswersForNoteInterTree(intQCode, CorrectAnswer)
                Case InteractiveType.SelectAndPlace
                    Return GetAllAnswersForNoteInterSelect(intQCode, CorrectAnswer)
            End Select
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Lists the correct fill-in or essay answers after a bold heading. Only the text before the
    ''' first "|" of each row is kept, so "Paris|paris" contributes "Paris", and several rows are
    ''' joined with no separator. A failure returns an empty string.
    ''' </summary>
    Public Function GetAllAnswersForNoteEssay(ByVal intQCode As Integer) As String
        Dim strAllAnswers As String
        Dim strProduct As String
        Dim dr As IDataReader = GetReader(APP_CONNECTION_STRING, "SELECT Qd_Desc_Answer FROM Qe_AnswerFill_Essay WHERE Qd_QuestCode = " & intQCode)
        Try
            strAllAnswers = "<b>Correct Answer: </b>"
            Do While dr.Read
                strProduct = CType(dr("Qd_Desc_Answer"), String)
                Dim AryProduct() As String = strProduct.Split("|")
                Dim strD As String = AryProduct(0)
                strAllAnswers += strD
                strAllAnswers = strAllAnswers
            Loop
            strAllAnswers += ""
            Return strAllAnswers
        Catch ex As Exception
            Return ""
        Finally
            dr.Close()
        End Try
    End Function
    ''' <summary>
    ''' Renders an ordered-list question as a two-cell table: the items as stored, and, when
    ''' CorrectAnswer is set, the items in their correct order from the join. The Finally closes
    ''' whichever reader is current.
    ''' </summary>
    Public Function GetAllAnswersForNoteInter(ByVal intQCode As Integer, ByVal CorrectAnswer As Boolean) As String
        Dim strAllAnswers As String
        Dim dr As OleDb.OleDbDataReader
        dr = GetReaderOleDb(APP_CONNECTION_STRING, "SELECT * FROM Qe_OrderedList WHERE QOL_QuestCOde = " & intQCode)
        Try
            strAllAnswers = "<table width=90%><tr><td width=""50%"" valign=""top""><b>Given Answer</b><ul>"
            Do While dr.Read
                ' Uses the second column by position, so the column order of Qe_OrderedList
                ' decides what is printed.
                strAllAnswers += "<li>" & dr(1) & "</li>"
            Loop
            If CorrectAnswer Then
                dr.Close()
                strAllAnswers += "</ul></td><td width=""50%"" valign=""top"">"
                ' The first reader is closed just before this line. The join matches on both
                ' QOL_Sequence and question code to find the item text for each correct position.
                dr = GetReaderOleDb(APP_CONNECTION_STRING, "SELECT Qe_OrderedListCorrectAnswer.QOL_QuestCOde, Qe_OrderedListCorrectAnswer.QOL_Sequence, Qe_OrderedList.QOL_Item " _
                    & "FROM Qe_OrderedListCorrectAnswer  INNER JOIN Qe_OrderedList  ON (Qe_OrderedListCorrectAnswer.QOL_Sequence = Qe_OrderedList.QOL_Sequence) AND  (Qe_OrderedListCorrectAnswer.QOL_QuestCOde = Qe_OrderedList.QOL_QuestCOde) " _
                    & " WHERE Qe_OrderedList.QOL_QuestCOde = " & intQCode)
                strAllAnswers += "<b>Correct Order</b><ul>"
                Do While dr.Read
                    strAllAnswers += "<li>" & dr(2) & "</li>"
                Loop
            End If
            strAllAnswers += "</ul></td></tr></table>"
            Return strAllAnswers
        Catch ex As Exception
            Return ""
        Finally
            dr.Close()
        End Try
    End Function
    ''' <summary>
    ''' Renders a tree question as up to three table cells: the root and its non-null parents, then
    ''' all answer items, then (when CorrectAnswer is set) the root with each parent followed by the
    ''' answers whose Qa_parentID matches that parent's second column. Any failure returns an empty
    ''' string after closing both readers.
    ''' </summary>
    Public Function GetAllAnswersForNoteInterTree(ByVal intQCode As Integer, ByVal CorrectAnswer As Boolean) As String
        Dim strAllQuestions As String = ""
        Dim drVTree As OleDb.OleDbDataReader = Nothing
        Dim drVAns As OleDb.OleDbDataReader = Nothing
        Try
            Dim iLevelCount As Integer

            drVTree = GetReaderOleDb(APP_CONNECTION_STRING, "SELECT * FROM Qe_TreeQuestion WHERE Qt_QuestCode = " & intQCode)
            iLevelCount = 0
            Do While drVTree.Read
                If iLevelCount = 0 Then
                    ' The root is taken from the first row only. Every row adds its parent when
                    ' the parent is not Null.
                    strAllQuestions = "<table width=""95%""><tr><td width=""33%"" valign=""top""> " & drVTree("Qt_Root") & "<br>"
                    iLevelCount = 1
                End If
                If Not AreSameType(CObj(drVTree("Qt_Parent")), varDBNull) Then
                    strAllQuestions += drVTree("Qt_Parent") & "<br>"
                End If
            Loop
            strAllQuestions += "</td><td width=""33%"" valign=""top"">"
            drVTree.Close()
            drVAns = GetReaderOleDb(APP_CONNECTION_STRING, "SELECT * FROM Qe_TreeAnswer WHERE Qa_QuestCode = " & intQCode)
            Do While drVAns.Read
                ' Uses the third column of Qe_TreeAnswer by position.
                strAllQuestions += drVAns(2) & "<br>"
            Loop
            drVAns.Close()
            If CorrectAnswer Then
                strAllQuestions += "</td><td width=""33%"" valign=""top"">"
                drVTree = GetReaderOleDb(APP_CONNECTION_STRING, "SELECT * FROM qe_TreeQuestion where Qt_QuestCode = " & intQCode)
                iLevelCount = 0
                Do While drVTree.Read
                    If iLevelCount = 0 Then
                        strAllQuestions += drVTree("Qt_Root") & "<br>"
                        iLevelCount = 1
                    End If
                    If Not AreSameType(CObj(drVTree("Qt_Parent")), varDBNull) Then
                        strAllQuestions += drVTree("Qt_Parent") & "<br>"
                        ' An answer reader is opened for each parent while the tree reader is
                        ' still open. Each uses its own connection and is closed before the next
                        ' parent is read.
                        drVAns = GetReaderOleDb(APP_CONNECTION_STRING, "SELECT * FROM Qe_TreeAnswer WHERE Qa_QuestCode = " & intQCode & " AND Qa_parentID=" & drVTree(1))
                        Do While drVAns.Read
                            strAllQuestions += drVAns(2) & "<br>"
                        Loop
                        drVAns.Close()
                    End If
                Loop
                drVTree.Close()
            End If
            strAllQuestions += "</td></tr></table>"
        Catch ex As Exception
            strAllQuestions = ""
            DisposeReader(drVTree)
            DisposeReader(drVAns)
        End Try
        Return strAllQuestions
    End Function
    ''' <summary>
    ''' Renders a select-and-place question as a table: the left-pane items (second column), then,
    ''' when CorrectAnswer is set, the left pane's third column, then the right pane's third column.
    ''' Any failure returns an empty string.
    ''' </summary>
    Public Function GetAllAnswersForNoteInterSelect(ByVal intQCode As Integer, ByVal CorrectAnswer As Boolean) As String
        Dim strAllAnswers As String
        Try
            Dim dr As IDataReader = GetReader(APP_CONNECTION_STRING, "SELECT * FROM Qe_SelectAndPlaceLeftPane WHERE QSP_QuestCOde = " & intQCode)
            strAllAnswers = "<table width=""95%""><tr><td width=""33%"" valign=""top"">"
            Do While dr.Read
                strAllAnswers += dr(1) & "<br>"
            Loop
            dr.Close()
            If CorrectAnswer Then
                strAllAnswers += "</td><td width=""33%"" valign=""top"">"
                ' The same left-pane query runs a second time, this time reading the column at
                ' index 2.
                dr = GetReader(APP_CONNECTION_STRING, "SELECT * FROM Qe_SelectAndPlaceLeftPane WHERE QSP_QuestCOde = " & intQCode)
                Do While dr.Read
                    strAllAnswers += dr(2) & "<br>"
                Loop
                dr.Close()
            End If
            strAllAnswers += "</td><td width=""33%"" valign=""top"">"
            ' The right-pane cell is added whatever the value of CorrectAnswer.
            dr = GetReader(APP_CONNECTION_STRING, "SELECT * FROM Qe_SelectAndPlaceRightPane WHERE QSP_QuestCOde = " & intQCode)
            Do While dr.Read
                strAllAnswers += dr(2) & "<br>"
            Loop
            dr.Close()
            strAllAnswers += "</td></tr></table>"
        Catch ex As Exception
            strAllAnswers = ""
        End Try
        Return strAllAnswers
    End Function
#End Region

End Module
