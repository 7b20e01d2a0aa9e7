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
/// Инвентаризации
/// </summary>
public static class Inventarizations
{
	/// <summary>
	/// Получает все инвентаризации за период
	/// </summary>
	/// <param name="shopID">id магазина, в котором провели инвентаризацию</param>
	/// <param name="dateFrom">С какой даты надо получить инвентаризации</param>
	/// <param name="dateTo">По какую дату надо получить инвентаризации</param>
	/// <param name="cancelToken">Токен отмены</param>
	public static async Task<List<Inventarization>> GetInventarizationsByPeriod(int shopID, DateTime dateFrom, DateTime dateTo, CancellationToken cancelToken = default(CancellationToken))
	{
		var dict = new Dictionary<String, String>();
		dict.Add("date_from", Utils.DateToShortStr(dateFrom));
		dict.Add("date_to", Utils.DateToShortStr(dateTo));
		dict.Add("shop_id", shopID.ToString());
		// Dates are sent as short strings, together with the shop id.
		var response = await Request.Get("get_inventarizations", dict, cancelToken);

		var items = new List<Inventarization>();
		// Each element becomes one Inventarization; unlike GetReport, this does not set
		// Disadvantage.
		foreach (var item in JArray.Parse(response.Message.ToString()))
		{
			items.Add(Inventarization.FromJson(item));
		}

		return items;
	}

	/// <summary>
	/// Получение всех инвентаризаций за сегодня
	/// </summary>
	/// <param name="shopID">id магазина, в котором провели инвентаризацию</param>
	/// <param name="cancelToken">Токен отмены</param>
	public static async Task<List<Inventarization>> GetTodayInventarizations(int shopID, CancellationToken cancelToken = default(CancellationToken))
	{
		var dict = new Dictionary<String, String>();
		dict.Add("shop_id", shopID.ToString());
		// No dates are sent, so the server decides which day counts as today.
		var response = await Request.Get("get_today_inventarizations", dict, cancelToken);

		var items = new List<Inventarization>();
		// Rows are parsed the same way as for a period, and Disadvantage is left as FromJson set
		// it.
		foreach (var item in JArray.Parse(response.Message.ToString()))
		{
			items.Add(Inventarization.FromJson(item));
		}

		return items;
	}

	/// <summary>
	/// Добавляет новую инвентаризацию в БД
	/// </summary>
	/// <param name="shopID">id магазина, в котором проводится инвентаризация</param>
	/// <param name="inventarization">инвентаризация</param>
	/// <param name="cancelToken">Токен отмены</param>
	/// <exception cref="InventoryControl.Service.Exceptions.ServerUnavailableException">сервер недоступен</exception>
	public static async Task AddInventarization(int shopID, Inventarization inventarization, CancellationToken cancelToken = default(CancellationToken))
	{
		var dict = new Dictionary<String, String>();
		// The single stocktake goes as one JSON form field next to shop_id.
		dict.Add("inventarization", JsonConvert.SerializeObject(inventarization));
		dict.Add("shop_id", shopID.ToString());
		var response = await Request.Post("add_inventarization", dict, cancelToken);
		// The server replies with the new id, and it is written back into the caller's object.
		inventarization.ID = (int)response.Message;
	}

	/// <summary>
	/// Если провели анлаодную инветаризацию, то необходимо добавить все записи в таблицу
	/// </summary>
	/// <param name="shopID">id магазина, в котором провели инвентаризацию</param>
	/// <param name="inventarizations">список инвентаризаций</param>
	/// <param name="cancelToken">Токен отмены</param>
	public static async Task AddInventarizations(int shopID, List<Inventarization> inventarizations, CancellationToken cancelToken = default(CancellationToken))
	{
		var dict = new Dictionary<String, String>();
		// The whole list travels in one form field and one request, however many rows it holds.
		dict.Add("inventarizations", JsonConvert.SerializeObject(inventarizations));
		dict.Add("shop_id", shopID.ToString());
		// The response is not read, so the objects in the list get no ids from the server.
		await Request.Post("add_inventarizations", dict, cancelToken);
	}

	/// <summary>
	/// Редактирует инвентаризацию в БД
	/// </summary>
	/// <param name="shopID">id магазина, в котором проводится инвентаризация</param>
	/// <param name="inventarization">инвентаризация</param>
	/// <param name="cancelToken">Токен отмены</param>
	/// <exception cref="InventoryControl.Service.Exceptions.ServerUnavailableException">сервер недоступен</exception>
	public static async Task EditInventarization(int shopID, Inventarization inventarization, CancellationToken cancelToken = default(CancellationToken))
	{
		var dict = new Dictionary<String, String>();
		// The edited stocktake is serialized whole into one form field.
		dict.Add("inventarization", JsonConvert.SerializeObject(inventarization));
		dict.Add("shop_id", shopID.ToString());
		// The response is not read; only a failure raised by Request.Post reaches the caller.
		await Request.Post("edit_inventarization", dict, cancelToken);
	}

}
