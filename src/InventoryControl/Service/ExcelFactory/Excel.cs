using ClosedXML.Excel;
using System.Threading.Tasks;

namespace InventoryControl.Service.ExcelFactory;

/// <summary>
/// Writes a report into one worksheet row by row: each SetValue or SetHeaderValue fills the cell
/// at the cursor and moves it one column right; NextRow moves it to column A of the next row.
/// Save writes the .xlsx file.
/// </summary>
public class Excel
{
	private readonly string path;
	private readonly XLWorkbook workbook = new XLWorkbook();
	private readonly IXLWorksheet sheet;
	private int row = 1;
	private int column = 1;

	public Excel(string path)
	{
		this.path = path;
		sheet = workbook.Worksheets.Add("Отчет");
	}

	/// <summary>
	/// Merges a range given in A1 form, e.g. "A1:G1".
	/// </summary>
	public void Merge(string range)
	{
		sheet.Range(range).Merge();
	}

	/// <summary>
	/// Merges the cursor's row from one column letter to another.
	/// </summary>
	public void Merge(string fromColumn, string toColumn)
	{
		sheet.Range(row, ExcelUtil.GetColumnIndexByName(fromColumn) + 1, row, ExcelUtil.GetColumnIndexByName(toColumn) + 1).Merge();
	}

	/// <summary>
	/// A bold cell of the given font size, at the cursor or, for col 0 and up, at that zero-based
	/// column of the cursor's row.
	/// </summary>
	public void SetHeaderValue(string text, int col = -1, int size = 11)
	{
		var cell = Next(text, col);
		cell.Style.Font.Bold = true;
		cell.Style.Font.FontSize = size;
	}

	/// <summary>
	/// A plain cell at the cursor. With asNumber, text that reads as a number is stored as one.
	/// </summary>
	public void SetValue(string text, bool asNumber = false)
	{
		var cell = Next(text, -1);
		if (asNumber)
		{
			try
			{
				cell.Value = SafeConverter.Convert<decimal>(text);
			}
			catch
			{
			}
		}
	}

	public void NextRow()
	{
		row++;
		column = 1;
	}

	public Task Save()
	{
		return Task.Run(() =>
		{
			sheet.Columns().AdjustToContents();
			workbook.SaveAs(path);
		});
	}

	private IXLCell Next(string text, int col)
	{
		if (col >= 0)
			column = col + 1;
		var cell = sheet.Cell(row, column++);
		cell.Value = text ?? "";
		return cell;
	}
}
