/*
 * Writes a small workbook through Excel, reads it back with ClosedXML to check what reached the
 * file, and checks that a product's full name splits back into its parts. Each SetValue fills the
 * next cell of the current row, and NextRow moves down, so the cells are known in advance: A2, B2
 * and C2 on row two, A3 on row three.
 */
using System.IO;
using System.Threading.Tasks;
using ClosedXML.Excel;
using InventoryControl.Entities;
using InventoryControl.Service.ExcelFactory;
using Xunit;

public class ExcelAndEntityTests
{
    [Fact]
    public async Task ExcelWritesRowsHeadersMergesAndNumbers()
    {
        // A random name under the temp folder keeps parallel runs apart; the file is deleted at
        // the end.
        string path = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + ".xlsx");
        var excel = new Excel(path);
        excel.Merge("A1:C1");
        excel.SetHeaderValue("Отчет", size: 16);
        excel.NextRow();
        // The leading non-breaking space must survive, so the text stays a string and is not read
        // as 123.
        excel.SetValue("\u00A0123");
        // With true, "7" is stored as the number 7.0 in B2, while "Иван" with the same flag stays
        // text in C2.
        excel.SetValue("7", true);
        excel.SetValue("Иван", true);
        excel.NextRow();
        excel.Merge("A", "B");
        excel.SetHeaderValue("Итог", -1, 11);
        await excel.Save();

        using (var book = new XLWorkbook(path))
        {
            var sheet = book.Worksheet(1);
            Assert.True(sheet.Cell("A1").IsMerged() && sheet.Cell("C1").IsMerged());
            Assert.True(sheet.Cell("A1").Style.Font.Bold);
            Assert.Equal(16, sheet.Cell("A1").Style.Font.FontSize);
            Assert.Equal("\u00A0123", sheet.Cell("A2").GetString());
            Assert.Equal(XLDataType.Number, sheet.Cell("B2").DataType);
            Assert.Equal(7.0, sheet.Cell("B2").GetDouble());
            Assert.Equal("Иван", sheet.Cell("C2").GetString());
            Assert.True(sheet.Cell("B3").IsMerged());
            Assert.Equal("Итог", sheet.Cell("A3").GetString());
        }
        File.Delete(path);
    }

    [Fact]
    public void FullNameSplitsIntoParts()
    {
        string full = new Product { Title = "Cap", Model = "A1", Size = "M", Color = "Red" }.ToFullName();
        var i = new Inventarization { FullName = full };
        // Non-breaking spaces after the commas are trimmed, and with only three parts Color is
        // null.
        var c = new Coming { FullName = "Cap,\u00A0A1,\u00A0M" };
        // Plain spaces around a comma are trimmed too, so "Shirt " gives "Shirt".
        var s = new Sale { FullName = "Shirt , X1, L, Blue" };
        Assert.Equal(new[] { "Cap", "A1", "M", "Red" }, new[] { i.Title, i.Model, i.Size, i.Color });
        Assert.Equal(new[] { "Cap", "A1", "M", null }, new[] { c.Title, c.Model, c.Size, c.Color });
        Assert.Equal(new[] { "Shirt", "X1", "L", "Blue" }, new[] { s.Title, s.Model, s.Size, s.Color });
    }
}
