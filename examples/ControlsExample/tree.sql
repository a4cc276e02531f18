-- Procedure for the DALNORIOTreeView of the libraries' example (and its test): courts on level 0, their
-- departments on level 1. One row per path: sad/wydz are the levels' values, sad_nazwa/wydz_nazwa their
-- texts, ozn_wydz an attribute. Rows of one court come one after another (ORDER BY).
CREATE PROCEDURE drzewo_sadow
AS
BEGIN
	SELECT 'SOWA' AS sad, N'Sąd Okręgowy w Warszawie' AS sad_nazwa, '1' AS wydz, N'I Wydział Cywilny' AS wydz_nazwa, 'C' AS ozn_wydz
	UNION ALL SELECT 'SOWA', N'Sąd Okręgowy w Warszawie', '3', N'III Wydział Cywilny Rodzinny', 'RC'
	UNION ALL SELECT 'SOKR', N'Sąd Okręgowy w Krakowie', '1', N'I Wydział Cywilny', 'C'
	UNION ALL SELECT 'SOKR', N'Sąd Okręgowy w Krakowie', '11', N'XI Wydział Cywilny Rodzinny', 'RC'
	ORDER BY sad, wydz
END
GO
