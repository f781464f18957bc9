-- The pay types that the BuzzeBees payment condition page lists; a NULL condition is one not set.
CREATE TABLE IF NOT EXISTS paytype (
	TypeID INT NOT NULL PRIMARY KEY,
	DisplayName VARCHAR(100) NOT NULL,
	StartCharacter VARCHAR(50) NULL,
	ValidLength_Start INT NULL,
	ValidLength_End INT NULL,
	NumericOnly TINYINT NULL,
	IsManualPayment TINYINT NULL
);
