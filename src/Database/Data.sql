CREATE TABLE Users (UserName TEXT, UserPassword TEXT);
CREATE TABLE Employers (EmployerID INTEGER PRIMARY KEY, Company TEXT NOT NULL, Address TEXT, ContactNo TEXT, JobOpening TEXT NOT NULL, Vacancies INTEGER, Qualification TEXT);
CREATE TABLE Applicants (ApplicantID INTEGER PRIMARY KEY, ApplicantName TEXT NOT NULL, Address TEXT, Sex TEXT, BirthDate DATETIME, ContactNo TEXT, Education TEXT, Skills TEXT);
CREATE TABLE Placement (PlacementID INTEGER PRIMARY KEY, ApplicantID INTEGER, EmployerID INTEGER, DatePlaced DATETIME);
INSERT INTO Users VALUES ('admin', 'admin');
