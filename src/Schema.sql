-- Schema of the program's database, QuickSetter.mdb beside the executable (an SQLite file where the
-- Jet provider is not at hand: stubs/OleDb.vb makes the file from this script when it is missing).
-- Jet's types: COUNTER keys are INTEGER PRIMARY KEY AUTOINCREMENT, LONG is INT, TEXT and MEMO are
-- TEXT compared without regard to case as Jet does, OLEOBJECT is BLOB.

CREATE TABLE Medium_Mast (id INTEGER PRIMARY KEY AUTOINCREMENT, medium TEXT COLLATE NOCASE, orderId INT);

CREATE TABLE Class_Mast (id INTEGER PRIMARY KEY AUTOINCREMENT, ClassName TEXT COLLATE NOCASE,
    mediumId INT, orderId INT);

CREATE TABLE Subject_Mast (id INTEGER PRIMARY KEY AUTOINCREMENT, subjectName TEXT COLLATE NOCASE,
    classId INT, mediumId INT, orderId INT);

CREATE TABLE Chapter_Mast (id INTEGER PRIMARY KEY AUTOINCREMENT, chapterName TEXT COLLATE NOCASE,
    subjectId INT, classId INT, mediumId INT, orderId INT);

-- Topics: Questions.TopicId refers to Lesson_Mast.id.
CREATE TABLE Lesson_Mast (id INTEGER PRIMARY KEY AUTOINCREMENT, lessonName TEXT COLLATE NOCASE,
    chapterId INT, subjectId INT, classId INT, mediumId INT, orderId INT);

-- Question and A-D hold RTF text (or ''); Answer is 'A'..'D' or ''.
CREATE TABLE Questions (QId INTEGER PRIMARY KEY AUTOINCREMENT, Question TEXT COLLATE NOCASE,
    A TEXT COLLATE NOCASE, B TEXT COLLATE NOCASE, C TEXT COLLATE NOCASE, D TEXT COLLATE NOCASE,
    Answer TEXT COLLATE NOCASE, QTypeId INT, MediumId INT, ClassId INT, SubjectId INT, ChapterId INT,
    TopicId INT, QPriorityId INT, QNo INT);

-- AnswerType 'M' means choices A-D, 'N' otherwise; SubjectName holds the subject's name.
CREATE TABLE QuestionTypes (id INTEGER PRIMARY KEY AUTOINCREMENT, QuestionType TEXT COLLATE NOCASE,
    AnswerType TEXT COLLATE NOCASE, SubjectName TEXT COLLATE NOCASE, MediumId INT);

CREATE TABLE QuestionPriority (id INTEGER PRIMARY KEY AUTOINCREMENT, QPriority TEXT COLLATE NOCASE);

CREATE TABLE ExamTypes_Mast (id INTEGER PRIMARY KEY AUTOINCREMENT, examName TEXT COLLATE NOCASE);

CREATE TABLE School_Info (id INTEGER PRIMARY KEY AUTOINCREMENT, school_name TEXT COLLATE NOCASE, Logo BLOB);

-- Paper layouts: all rows of one exam/medium/Parts layout share SId. Saved through a command
-- builder, hence the key Id, which the program never reads.
CREATE TABLE Sections (Id INTEGER PRIMARY KEY AUTOINCREMENT, SId INT, ExamId INT, MediumId INT,
    Parts TEXT COLLATE NOCASE, SectionName TEXT COLLATE NOCASE, NoQ INT, Choice INT, MaxMarks DOUBLE,
    SelQ INT, MainSection TEXT COLLATE NOCASE, Q_Order INT, SubHeading TEXT COLLATE NOCASE,
    SecMarks TEXT COLLATE NOCASE);

-- StandardId is Class_Mast.id, SubjectId is Subject_Mast.id.
CREATE TABLE Sections_Subjects (Id INTEGER PRIMARY KEY AUTOINCREMENT, SId INT, StandardId INT, SubjectId INT);

CREATE TABLE Subjects (id INTEGER PRIMARY KEY AUTOINCREMENT, subject TEXT COLLATE NOCASE);

CREATE TABLE Previous_Papers (Id INTEGER PRIMARY KEY AUTOINCREMENT, tDate DATETIME, tTime TEXT COLLATE NOCASE,
    ExamId INT, ClassId INT, MediumId INT, SubjectNames TEXT COLLATE NOCASE, FileName TEXT COLLATE NOCASE);

CREATE TABLE Previous_Questions (QId INT, MediumId INT, ClassId INT, SubjectId INT, ExamId INT,
    tDate DATETIME, tTime TEXT COLLATE NOCASE);

-- Priorities are read by the question editor and both paper screens; nothing in the program adds them.
INSERT INTO QuestionPriority (QPriority) VALUES ('High');
INSERT INTO QuestionPriority (QPriority) VALUES ('Medium');
INSERT INTO QuestionPriority (QPriority) VALUES ('Low');
