-- Passwords of the try-out accounts seeded in 03-seed.sql (see README.md). Kept apart so they can be regenerated
-- when Logic's hashing changes:
--   Employee.Password          = SHA-256 of the password, lower-case hex (Logic.User.PasswordHash)
--   web_*Account.password      = "<salt base64>:<PBKDF2-SHA1, 10000 rounds, 32 bytes, base64>" (Logic ClientAccount/DriverAccount)
-- desktop: admin / admin
UPDATE dbo.Employee SET Password = '8c6976e5b5410415bde908bd4dee15dfb167a9c873fc4bb8a81f6f2ab448a918' WHERE UserName = 'admin';
-- client portal: client / Secret#1
UPDATE dbo.web_ClientAccount SET password = 'AAECAwQFBgcICQoLDA0ODw==:jsZtVc88r3s+SGrty5AqOU/zIdsIHJnaha0TpLoZSQM=' WHERE username = 'client';
-- driver portal: driver@example.test / Secret#1
UPDATE dbo.web_DriverAccount SET password = 'AAECAwQFBgcICQoLDA0ODw==:jsZtVc88r3s+SGrty5AqOU/zIdsIHJnaha0TpLoZSQM=' WHERE email = 'driver@example.test';
GO
