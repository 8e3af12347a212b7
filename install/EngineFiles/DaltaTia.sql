-- User database (EngineFiles/DaltaTia.qzr). Starts with no users and no licences.
-- Declared types decide what Mono.Data.Sqlite hands back: INTEGER gives Int64,
-- DATETIME gives DateTime, TEXT gives String. Text compares like Jet (NOCASE),
-- except the password.

CREATE TABLE User_RegData (
  User_ID INTEGER PRIMARY KEY AUTOINCREMENT,
  User_FirstName TEXT COLLATE NOCASE,
  User_LastName TEXT COLLATE NOCASE,
  User_Name TEXT COLLATE NOCASE,
  User_Password TEXT COLLATE NOCASE,
  User_RequirePassword INTEGER DEFAULT 0
);

CREATE TABLE User_Licensing (
  User_ID INTEGER,
  ProductID TEXT COLLATE NOCASE,
  LicenseKey TEXT,
  Status INTEGER DEFAULT 0
);

-- Filled by frmUsers.PopulateExamListTable from the Data\<exam>\*.qzr files it finds.
CREATE TABLE ExamList (
  ExamName TEXT COLLATE NOCASE,
  ExamDesc TEXT COLLATE NOCASE,
  ProductId TEXT COLLATE NOCASE,
  ExamPath TEXT
);

CREATE TABLE RegData (
  FullName TEXT
);

-- Three columns: frmUsers adds ProductID itself (ALTER TABLE) when it finds fewer than four.
CREATE TABLE tblCCNA_Selection (
  LID INTEGER,
  User_ID INTEGER,
  Complete INTEGER DEFAULT 0
);

CREATE TABLE User_Selection_Pretest (
  User_ID INTEGER,
  SeqID INTEGER DEFAULT 0,
  QuestionID INTEGER,
  CatCode INTEGER DEFAULT 0,
  ChapterCode INTEGER DEFAULT 0,
  ExamNumber INTEGER DEFAULT 0,
  RandomAnswerSeq INTEGER DEFAULT 0,
  SelectedAnswers TEXT DEFAULT '',
  AnswerCode TEXT COLLATE NOCASE DEFAULT ''
);

CREATE TABLE User_Selection_Adaptive (
  User_ID INTEGER,
  SeqID INTEGER DEFAULT 0,
  QuestionID INTEGER,
  CatCode INTEGER DEFAULT 0,
  ChapterCode INTEGER DEFAULT 0,
  ExamNumber INTEGER DEFAULT 0,
  RandomAnswerSeq INTEGER DEFAULT 0,
  SelectedAnswers TEXT DEFAULT '',
  AnswerCode TEXT COLLATE NOCASE DEFAULT ''
);

CREATE TABLE User_Selection_Simulated (
  User_ID INTEGER,
  SeqID INTEGER DEFAULT 0,
  QuestionID INTEGER,
  CatCode INTEGER DEFAULT 0,
  ChapterCode INTEGER DEFAULT 0,
  ExamNumber INTEGER DEFAULT 0,
  RandomAnswerSeq INTEGER DEFAULT 0,
  SelectedAnswers TEXT DEFAULT '',
  AnswerCode TEXT COLLATE NOCASE DEFAULT ''
);

CREATE TABLE Adaptive_Priority (
  User_ID INTEGER,
  ProductID TEXT COLLATE NOCASE,
  QuestionID INTEGER,
  CatCode INTEGER DEFAULT 0,
  ChapterCode INTEGER DEFAULT 0,
  Priority INTEGER DEFAULT 1,
  SortingFix TEXT COLLATE NOCASE,
  CheatFlag INTEGER DEFAULT 0,
  Marked INTEGER DEFAULT 0,
  HasNote INTEGER DEFAULT 0
);

CREATE TABLE Adaptive_Pass_History (
  User_ID INTEGER,
  ProductID TEXT COLLATE NOCASE,
  CurrentPass INTEGER DEFAULT 0,
  HasPassed INTEGER DEFAULT 0,
  AllPassed INTEGER DEFAULT 0,
  Taken INTEGER DEFAULT 0,
  TotalAdaptive INTEGER DEFAULT 0,
  Pass_Score INTEGER DEFAULT 0,
  Pass_Correct INTEGER DEFAULT 0,
  Pass_Wrong INTEGER DEFAULT 0,
  Pass_NoAnswer INTEGER DEFAULT 0
);

CREATE TABLE Pretest_History (
  User_ID INTEGER,
  ProductID TEXT COLLATE NOCASE,
  CatCode INTEGER DEFAULT 0,
  CatScore INTEGER DEFAULT 0,
  TotalScore INTEGER DEFAULT 0
);

-- TestDate is written by no INSERT: it defaults to the local time of the insert.
CREATE TABLE Simulated_Pass_History (
  ID INTEGER PRIMARY KEY AUTOINCREMENT,
  ExamNumber INTEGER DEFAULT 0,
  ProductID TEXT COLLATE NOCASE,
  User_ID INTEGER,
  CatCode INTEGER DEFAULT 0,
  Correct INTEGER DEFAULT 0,
  Wrong INTEGER DEFAULT 0,
  NoAnswer INTEGER DEFAULT 0,
  CatScore INTEGER DEFAULT 0,
  TotalSimQuestions INTEGER DEFAULT 0,
  TestDate DATETIME DEFAULT (strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime'))
);

CREATE TABLE Simulated_Results_By_Chapter (
  User_ID INTEGER,
  Product_ID TEXT COLLATE NOCASE,
  Mode TEXT COLLATE NOCASE,
  ChapterCode INTEGER DEFAULT 0,
  ChapterDesc TEXT,
  Correct INTEGER DEFAULT 0,
  Wrong INTEGER DEFAULT 0,
  NotAnswered INTEGER DEFAULT 0
);

CREATE TABLE User_Notes (
  User_ID INTEGER,
  Product_ID TEXT COLLATE NOCASE,
  Question_ID INTEGER,
  Question_Desc TEXT,
  Cat_Description TEXT,
  ExamDate DATETIME DEFAULT (strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime')),
  Notes TEXT
);
