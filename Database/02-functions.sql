-- Functions and the procedure the suite's SQL calls (T-SQL, SQL Server).

-- 'XXX-XX-' and the last four digits of a social security number ('' when it has no digits).
CREATE FUNCTION dbo.MaskSocial(@ssn varchar(50)) RETURNS varchar(50)
AS
BEGIN
    RETURN CASE WHEN REPLACE(REPLACE(ISNULL(@ssn, ''), '-', ''), ' ', '') = '' THEN ''
                ELSE 'XXX-XX-' + RIGHT(REPLACE(REPLACE(@ssn, '-', ''), ' ', ''), 4) END
END
GO

-- A social security number as bare digits (dashes and blanks removed), to compare with a vendor's identifier.
CREATE FUNCTION dbo.ReduceSocial(@ssn varchar(50)) RETURNS varchar(50)
AS
BEGIN
    RETURN REPLACE(REPLACE(@ssn, '-', ''), ' ', '')
END
GO

-- 1 when the signature does not exist or holds no drawing data, else 0.
CREATE FUNCTION dbo.IsSignatureEmpty(@signatureId bigint) RETURNS bit
AS
BEGIN
    RETURN CASE WHEN EXISTS (SELECT 1 FROM web_Signature WHERE id = @signatureId AND LEN(ISNULL(data, '')) > 0)
                THEN CAST(0 AS bit) ELSE CAST(1 AS bit) END
END
GO

-- One row per quiz answer of a training assignment (or one row without answers), for the quiz result report.
CREATE PROCEDURE dbo.TrainingQuizResults @TrainingID bigint
AS
SELECT Customer.Name AS CustomerName, Training.ContractID, Training.DriverID, Driver.FirstName, Driver.MiddleName,
       Driver.LastName, Driver.Suffix, Driver.DLNumber, Driver.DLState, Driver.Email AS DriverEmail,
       Training.TrainingAssignedBy, Training.TrainingAssignedByEmail, Training.ID AS TrainingID,
       ISNULL(TrainingTopic.Name, Training.SpecificTopic) AS CourseName, Training.TrainingStatus,
       Training.TrainingAssignedDate AS DateAssigned, Training.TrainingQuizDate AS DateCompleted,
       Training.TrainingQuizAttempts, Training.TrainingScore, Training.TrainingQuizResult,
       TrainingQuestion.QuestionText, DriverAnswer.AnswerText AS DriverAnswer, TrainingQuizLog.AnswerCorrect AS DriverAnswerCorrect,
       (SELECT TOP 1 c.AnswerText FROM TrainingQuestionAnswer c WHERE c.QuestionID = TrainingQuestion.ID AND c.Correct = 1 ORDER BY c.OrderBy) AS CorrectAnswer
FROM Training
LEFT JOIN Driver ON Driver.ID = Training.DriverID
LEFT JOIN ServiceContract ON ServiceContract.ID = Training.ContractID
LEFT JOIN Customer ON Customer.ID = ServiceContract.CustomerID
LEFT JOIN TrainingTopic ON TrainingTopic.ID = Training.TopicID
LEFT JOIN TrainingQuizLog ON TrainingQuizLog.TrainingID = Training.ID
LEFT JOIN TrainingQuestion ON TrainingQuestion.ID = TrainingQuizLog.QuestionID
LEFT JOIN TrainingQuestionAnswer DriverAnswer ON DriverAnswer.ID = TrainingQuizLog.AnswerID
WHERE Training.ID = @TrainingID
ORDER BY TrainingQuestion.OrderBy, TrainingQuizLog.ID
GO
