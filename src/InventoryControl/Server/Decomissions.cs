using System;
using System.Collections.Generic;
using System.Threading;
using System.Threading.Tasks;
using InventoryControl.Service;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace InventoryControl.Server;

using Entities;

/// <summary>
/// Списания
/// </summary>
public static class Decomissions
{
	/// <summary>
	/// Получает все списания за период
	/// </summary>
	/// <param name="dateFrom">С какой даты надо получить списания</param>
	/// <param name="dateTo">По какую дату надо получить списания</param>
	/// <param name="shopID">ID магазина</param>
	/// <param name="cancelToken">Токен отмены</param>
	/// <exception cref="Exception">сервер недоступен</exception>
	public static async Task<List<Decommission>> GetDecomissions(int shopID, DateTime dateFrom, DateTime dateTo, CancellationToken cancelToken = default(CancellationToken))
	{
		var dict = new Dictionary<String, String>();
		dict.Add("date_from", Utils.DateToShortStr(dateFrom));
		dict.Add("date_to", Utils.DateToShortStr(dateTo));
		dict.Add("shop_id", shopID.ToString());
		// The period is sent as two short date strings; shop_id limits the result to one shop.
		var response = await Request.Get("get_decommissions", dict, cancelToken);
		// A failed response becomes a plain Exception carrying the server's error text.
		if (!response.IsSuccess)
		{
			throw new Exception(response.ErrorString);
		}

		var items = new List<Decommission>();
		// Message is a JSON array with one write-off per element; an empty array gives an empty
		// list.
		foreach (var item in JArray.Parse(response.Message.ToString()))
		{
			var decommission = Decommission.FromJson(item);
			items.Add(decommission);
		}
		return items;
	}

	/// <summary>
	/// Получение всех списаний за сегодня
	/// </summary>
	public static async Task<List<Decommission>> GetTodayDecomissions(int shopID, CancellationToken cancelToken = default(CancellationToken))
	{
		var dict = new Dictionary<string, string>();
		dict.Add("shop_id", shopID.ToString());
		// No dates are sent, so the server decides which day counts as today.
		var response = await Request.Get("get_today_decommissions", dict, cancelToken);
		if (!response.IsSuccess)
		{
			throw new Exception(response.ErrorString);
		}

		var items = new List<Decommission>();
		foreach (var item in JArray.Parse(response.Message.ToString()))
		{
			var decommission = Decommission.FromJson(item);
			items.Add(decommission);
		}
		return items;
	}

	/// <summary>
	/// Добавляет новое списание в БД
	/// </summary>
	/// <exception cref="InventoryControl.Service.Exceptions.ServerUnavailableException">сервер недоступен</exception>
	public static async Task AddDecommission(Decommission decommission, int shopID, CancellationToken cancelToken = default(CancellationToken))
	{
		var dict = new Dictionary<String, String>();
		// The whole write-off is serialized into one form field.
		dict.Add("decommission", JsonConvert.SerializeObject(decommission));
		dict.Add("shop_id", shopID.ToString());
		var response = await Request.Post("add_decommission", dict, cancelToken);
		// The id returned by the server is stored on the caller's object.
		decommission.ID = (int)response.Message;
	}

}
