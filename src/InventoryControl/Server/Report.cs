/*
 * Builds one report for a shop over a date range from a single get_report call. The response
 * message holds four arrays under the keys decommissions, inventarizations, returns and comings.
 * Each array is parsed into the matching list of an Entities.Report, and for inventarizations one
 * derived field is filled in on the client.
 */
using System;
using System.Collections.Generic;
using System.Threading;
using System.Threading.Tasks;
using InventoryControl.Service;
using Newtonsoft.Json.Linq;

namespace InventoryControl.Server;

using Entities;

/// <summary>
/// Отчет за период
/// </summary>
public static class Report
{
	/// <summary>
	/// Получение отчета за период
	/// </summary>
	/// <param name="dateFrom">С какой даты надо получить отчет</param>
	/// <param name="dateTo">По какую дату надо получить отчет</param>
	/// <param name="shopID">ID магазина</param>
	/// <param name="cancelToken">Токен отмены</param>
	/// <exception cref="Exception">сервер недоступен</exception>
	public static async Task<InventoryControl.Entities.Report> GetReport(int shopID, DateTime dateFrom, DateTime dateTo, CancellationToken cancelToken = default(CancellationToken))
	{
		var dict = new Dictionary<String, String>();
		dict.Add("date_from", Utils.DateToShortStr(dateFrom));
		dict.Add("date_to", Utils.DateToShortStr(dateTo));
		dict.Add("shop_id", shopID.ToString());
		var response = await Request.Get("get_report", dict, cancelToken);

		var report = new InventoryControl.Entities.Report();
		foreach (var item in JArray.Parse(response.Message["decommissions"].ToString()))
		{
			report.Decommissions.Add(Decommission.FromJson(item));
		}
		foreach (var item in JArray.Parse(response.Message["inventarizations"].ToString()))
		{
			var inventarization = Inventarization.FromJson(item);
			// Disadvantage is ComingCount minus CurrentCount: 10 and 7 give 3, while 7 and 10 give
			// -3. The value is set only here, after parsing.
			inventarization.Disadvantage = inventarization.ComingCount - inventarization.CurrentCount;
			report.Inventarizations.Add(inventarization);
		}
		foreach (var item in JArray.Parse(response.Message["returns"].ToString()))
		{
			report.Returns.Add(InventoryControl.Entities.Return.FromJson(item));
		}
		foreach (var item in JArray.Parse(response.Message["comings"].ToString()))
		{
			report.Comings.Add(InventoryControl.Entities.Coming.FromJson(item));
		}

		return report;
	}

}
