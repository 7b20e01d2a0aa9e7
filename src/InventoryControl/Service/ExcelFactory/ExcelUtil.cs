using System;

namespace InventoryControl.Service.ExcelFactory;

/// <summary>
/// Вcпомогательный класс для excel отчетов
/// </summary>
public static class ExcelUtil
{
	/// <summary>
	/// Получает индекс столбца по его букве
	/// </summary>
	/// <param name="colName">буква столбца</param>
	public static int GetColumnIndexByName(string colName)
	{
		// Only the leading letters count, so "B12" reads as "B"; input that starts with a digit
		// leaves an empty name.
		var name = GetStartingLettersOnly(colName); //remove the row numbers
		int number = 0;
		int pow = 1;
		for (int i = name.Length - 1; i >= 0; i--)
		{
			// Letters are base-26 digits with no zero: "AB" gives 1*26 + 2 = 28.
			number += (name[i] - 'A' + 1) * pow;
			pow *= 26;
		}

		// The result is zero-based, so "A" is 0 and "AB" is 27; an empty name gives -1.
		return number - 1;
	}

	/// <summary>
	/// Обрезает буквенное значение столбца 
	/// </summary>
	private static string GetStartingLettersOnly(string colName)
	{
		string colLetter = string.Empty;
		var colNameStr = colName;

		foreach (var charValue in colNameStr)
		{
			if (!Char.IsLetter(charValue))
			{
				break;
			}
			else
			{
				colLetter += charValue;
			}
		}

		return colLetter;
	}

}
