-- Schema of the BrileNor database, made when the database file does not exist yet.
-- Jet compares text without regard to case: user names and test names do the same here.
CREATE TABLE username (username TEXT COLLATE NOCASE, password TEXT, name TEXT);

CREATE TABLE score (slno INTEGER, username TEXT COLLATE NOCASE, test TEXT COLLATE NOCASE, mytest TEXT, myslno INTEGER, score REAL);
CREATE TABLE ScoreIntro (slno INTEGER, username TEXT COLLATE NOCASE, test TEXT COLLATE NOCASE, mytest TEXT, myslno INTEGER, score REAL);
CREATE TABLE ScoreKtc (slno INTEGER, username TEXT COLLATE NOCASE, test TEXT COLLATE NOCASE, mytest TEXT, myslno INTEGER, score REAL);
CREATE TABLE ScoreKfc (slno INTEGER, username TEXT COLLATE NOCASE, test TEXT COLLATE NOCASE, mytest TEXT, myslno INTEGER, score REAL);
CREATE TABLE ScoreMop (slno INTEGER, username TEXT COLLATE NOCASE, test TEXT COLLATE NOCASE, mytest TEXT, myslno INTEGER, score REAL);

CREATE TABLE Questions (SlNo INTEGER, test TEXT COLLATE NOCASE, qnno INTEGER, Question TEXT, AnswerA TEXT, AnswerB TEXT, AnswerC TEXT, AnswerD TEXT, Answer TEXT);
CREATE TABLE QnIntro (SlNo INTEGER, test TEXT COLLATE NOCASE, qnno INTEGER, Question TEXT, AnswerA TEXT, AnswerB TEXT, AnswerC TEXT, AnswerD TEXT, Answer TEXT);
CREATE TABLE QnKTC (SlNo INTEGER, test TEXT COLLATE NOCASE, qnno INTEGER, Question TEXT, AnswerA TEXT, AnswerB TEXT, AnswerC TEXT, AnswerD TEXT, Answer TEXT);
CREATE TABLE QnKFC (SlNo INTEGER, test TEXT COLLATE NOCASE, qnno INTEGER, Question TEXT, AnswerA TEXT, AnswerB TEXT, AnswerC TEXT, AnswerD TEXT, Answer TEXT);
CREATE TABLE QnMOP (SlNo INTEGER, test TEXT COLLATE NOCASE, qnno INTEGER, Question TEXT, AnswerA TEXT, AnswerB TEXT, AnswerC TEXT, AnswerD TEXT, Answer TEXT);

-- Two sample questions for Test1 in each question table, so that a new install has something to answer.
INSERT INTO Questions VALUES (1, 'Test1', 1, 'Sample question 1', 'Option A', 'Option B', 'Option C', 'Option D', 'Option A');
INSERT INTO Questions VALUES (2, 'Test1', 2, 'Sample question 2', 'Option A', 'Option B', 'Option C', 'Option D', 'Option B');
INSERT INTO QnIntro SELECT * FROM Questions;
INSERT INTO QnKTC SELECT * FROM Questions;
INSERT INTO QnKFC SELECT * FROM Questions;
INSERT INTO QnMOP SELECT * FROM Questions;
