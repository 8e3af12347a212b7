-- Exam database schema (Data/<exam>/<name>.qzr). setup.sh runs it before each exam's data file.
-- Column order matters where the code reads SELECT * by position: Qe_OrderedList (1 = item),
-- Qe_TreeQuestion (1 = sequence), Qe_TreeAnswer (2 = child), Qe_SelectAndPlace* (1, 2).

CREATE TABLE Qe_Exam (
  Qe_Exam_Desc TEXT,
  Qe_ProductId TEXT COLLATE NOCASE,
  Qe_Version_no TEXT,
  Qe_Simulated_Time INTEGER,
  Qe_Simulated_PassScore INTEGER,
  Qe_SSdb BIT DEFAULT 0,
  Qe_ExamRegistered BIT DEFAULT 0
);

-- Qc_Cat_Desc markers: "xxxPRE|" pretest-only, "xxxSIM|" one simulated exam each.
CREATE TABLE Qe_Category (
  Qc_CatCode INTEGER PRIMARY KEY,
  Qc_Cat_Desc TEXT COLLATE NOCASE,
  Qc_Perc_Of_Questions INTEGER DEFAULT 0
);

-- Chapter codes, like question codes, are unique over all installed exams (the code looks them
-- up without the category or the product).
CREATE TABLE Qe_Chapters (
  Qc_CatCode INTEGER,
  Qc_ChapterCode INTEGER,
  Qc_Chapter_Desc TEXT COLLATE NOCASE
);

-- Qq_TypeCode 1 multiple choice, 2 essay, 3 fill-in, 4 interactive;
-- Qq_InteractiveCode 1 ordered list, 2 tree, 3 select and place. Qq_ScenarioId 0 = none.
CREATE TABLE Qe_QuestionsHead (
  Qq_QuestCode INTEGER PRIMARY KEY,
  Qq_CatCode INTEGER,
  Qq_ChapterCode INTEGER DEFAULT 0,
  Qq_TypeCode INTEGER,
  Qq_InteractiveCode INTEGER DEFAULT 0,
  Qq_Quest_Desc TEXT,
  Qq_ScenarioId INTEGER DEFAULT 0,
  Qq_Explanation TEXT
);

CREATE TABLE Qe_AnswerChoice (
  Qc_QuestCode INTEGER,
  Qc_Choice_Seq INTEGER,
  Qc_ChoiceDesc TEXT,
  Qc_RightAns BIT DEFAULT 0
);

-- Fill-in: blanks separated by "^^", alternatives by "|". Essay: a model answer.
CREATE TABLE Qe_AnswerFill_Essay (
  Qd_QuestCode INTEGER,
  Qd_Desc_Answer TEXT
);

-- QOL_Sequence is the item's place in the correct order.
CREATE TABLE Qe_OrderedList (
  QOL_QuestCOde INTEGER,
  QOL_Item TEXT COLLATE NOCASE,
  QOL_Sequence INTEGER
);

CREATE TABLE Qe_OrderedListCorrectAnswer (
  QOL_QuestCOde INTEGER,
  QOL_Sequence INTEGER
);

CREATE TABLE Qe_TreeQuestion (
  Qt_QuestCode INTEGER,
  Qt_Sequence INTEGER,
  Qt_Root TEXT,
  Qt_Parent TEXT
);

-- Qa_parentID is the Qt_Sequence of the parent; 0 = belongs nowhere.
CREATE TABLE Qe_TreeAnswer (
  Qa_QuestCode INTEGER,
  Qa_parentID INTEGER,
  Qa_Child TEXT
);

CREATE TABLE Qe_SelectAndPlaceLeftPane (
  QSP_QuestCOde INTEGER,
  QSP_LeftItem TEXT,
  QSP_CorrectItem TEXT
);

CREATE TABLE Qe_SelectAndPlaceRightPane (
  QSP_QuestCOde INTEGER,
  QSP_Sequence INTEGER,
  QSP_RightItem TEXT
);

-- Qs_ScenarioPath: a file in Data/<exam>/Scenario/.
CREATE TABLE Qe_ScenarioContent (
  Qs_ScenarioId INTEGER,
  Qs_ScenarioPath TEXT
);

-- Action 'Q': questions per Category; 'S': minutes.
CREATE TABLE Qe_Rules (
  Category INTEGER DEFAULT 0,
  Action TEXT COLLATE NOCASE,
  Value INTEGER DEFAULT 0
);

-- Ql_LinkPath: "/..." under the data folder, or one leading character then an http:// address.
CREATE TABLE Qe_UserLinks (
  Ql_SerNo INTEGER,
  Ql_LinkCaption TEXT COLLATE NOCASE,
  Ql_LinkPath TEXT
);

CREATE TABLE Qe_UserNotes (
  Qn_QuestCode INTEGER,
  Qn_noteDesc TEXT
);

CREATE TABLE Qe_LOS (
  Qq_QuestCode INTEGER,
  Qq_Status INTEGER DEFAULT 0
);

CREATE TABLE Qe_Progress (
  Qq_QuestCode INTEGER,
  Pass INTEGER DEFAULT 0,
  Correct INTEGER DEFAULT 0
);
