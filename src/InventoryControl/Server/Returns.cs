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
/// Возвраты
/// </summary>
public static class Returns
{
	/// <summary>
	/// Получает все возвраты за период
	/// </summary>
	/// <param name="dateFrom">С какой даты надо получить возвраты</param>
	/// <param name="dateTo">По какую дату надо получить возвраты</param>
	/// <param name="shopID">ID магазина</param>
	/// <param name="cancelToken">Токен отмены</param>
	/// <exception cref="Exception">сервер недоступен</exception>
	public static async Task<List<Return>> GetReturns(int shopID, DateTime dateFrom, DateTime dateTo, CancellationToken cancelToken = default(CancellationToken))
	{
		var dict = new Dictionary<String, String>();
		dict.Add("date_from", Utils.DateToShortStr(dateFrom));
		dict.Add("date_to", Utils.DateToShortStr(dateTo));
		dict.Add("shop_id", shopID.ToString());
		// Both dates are sent as short strings, so the period is only as exact as that format.
		var response = await Request.Get("get_returns", dict, cancelToken);
		// A failed response becomes a plain Exception carrying the server's error text.
		if (!response.IsSuccess)
		{
			throw new Exception(response.ErrorString);
		}

		var items = new List<Return>();
		// Message is a JSON array with one return per element; an empty array gives an empty list.
		foreach (var item in JArray.Parse(response.Message.ToString()))
		{
			var return_ = Entities.Return.FromJson(item);
			items.Add(return_);
		}
		return items;
	}

	/// <summary>
	/// Получение всех возвратов за сегодня
	/// </summary>
	public static async Task<List<Return>> GetTodayReturns(int shopID, CancellationToken cancelToken = default(CancellationToken))
	{
		var dict = new Dictionary<string, string>();
		dict.Add("shop_id", shopID.ToString());
		// No dates are sent, so the server decides which day counts as today.
		var response = await Request.Get("get_today_returns", dict, cancelToken);
		if (!response.IsSuccess)
		{
			throw new Exception(response.ErrorString);
		}

		var items = new List<Return>();
		foreach (var item in JArray.Parse(response.Message.ToString()))
		{
			var return_ = Entities.Return.FromJson(item);
			items.Add(return_);
		}
		return items;
	}

	/// <summary>
	/// Добавляет новый возврат в БД
	/// </summary>
	/// <exception cref="InventoryControl.Service.Exceptions.ServerUnavailableException">сервер недоступен</exception>
	public static async Task AddReturn(Return return_, int shopID, CancellationToken cancelToken = default(CancellationToken))
	{
		var dict = new Dictionary<String, String>();
		// The whole return goes as one JSON form field next to shop_id.
		dict.Add("return", JsonConvert.SerializeObject(return_));
		dict.Add("shop_id", shopID.ToString());
		var response = await Request.Post("add_return", dict, cancelToken);
		// The server replies with the new record's id, and it is written back into the caller's
		// object.
		return_.ID = (int)response.Message;
	}

}
