-- dbo.uspGetManagerEmployees: every employee under @ManagerID, RecursionLevel 0 for direct reports.
WITH Subordinates (RecursionLevel, ManagerID, EmployeeID, FirstName, LastName) AS (
    SELECT 0, ManagerID, EmployeeID, FirstName, LastName
    FROM Employee WHERE ManagerID = @ManagerID
    UNION ALL
    SELECT s.RecursionLevel + 1, e.ManagerID, e.EmployeeID, e.FirstName, e.LastName
    FROM Employee e INNER JOIN Subordinates s ON e.ManagerID = s.EmployeeID)
SELECT s.RecursionLevel, s.ManagerID, m.FirstName AS ManagerFirstName, m.LastName AS ManagerLastName,
    s.EmployeeID, s.FirstName, s.LastName
FROM Subordinates s INNER JOIN Employee m ON m.EmployeeID = s.ManagerID;
