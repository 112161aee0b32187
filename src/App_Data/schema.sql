-- The password reset portal's database (SQLite) with its sample data:
-- sqlite3 src/App_Data/PasswordResetPortal.db < src/App_Data/schema.sql
DROP TABLE IF EXISTS PasswordPolicies;
CREATE TABLE PasswordPolicies (
    PasswordPolicyID INTEGER PRIMARY KEY,
    PolicyName TEXT NOT NULL,
    PolicyDescription TEXT NOT NULL,
    MinimumLowerCaseCharacters INTEGER NOT NULL,
    MinimumUpperCaseCharacters INTEGER NOT NULL,
    MinimumNumericCharacters INTEGER NOT NULL,
    MinimumSymbolCharacters INTEGER NOT NULL,
    PreferredPasswordLength INTEGER NOT NULL,
    RequiresUpperAndLowerCase BOOLEAN NOT NULL,
    FailedResetMessage TEXT NOT NULL
);
INSERT INTO PasswordPolicies VALUES (1, 'Standard Policy', 'Policy for self-service password resets', 2, 1, 3, 4, 12, 1, 'Your password could not be reset. Please contact the service desk.');

DROP TABLE IF EXISTS SecurityAdminRoles;
CREATE TABLE SecurityAdminRoles (
    UserName TEXT NOT NULL,
    RoleName TEXT NOT NULL,
    PRIMARY KEY (UserName, RoleName)
);
INSERT INTO SecurityAdminRoles VALUES ('admin', 'PR Password Policies');
