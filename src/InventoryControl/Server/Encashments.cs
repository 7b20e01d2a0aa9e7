/*
 * Wraps two server calls for one shop's encashments. GetEncashments sends a GET with the shop id
 * and turns the returned JSON array into Encashment entities. AddEncashment posts one serialized
 * encashment and stores the id the server returns on the object it was given.
 */
using System;
using System.Collections.Generic;
using System.Threading;
using System.Threading.Tasks;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace InventoryControl.Server;

using Entities;
/// <summary>
/// Инкассации
/// </summary>
public static class Encashments
{
	/// <summary>
	/// Получает все инкассации магазина
	/// </summary>
	/// <param name="shopID">ID магазина</param>
	/// <param name="cancelToken">Токен отмены</param>
	/// <exception cref="Exception">сервер недоступен</exception>
	public static async Task<List<Encashment>> GetEncashments(int shopID, CancellationToken cancelToken = default(CancellationToken))
	{
		var dict = new Dictionary<string, string>();
		dict.Add("shop_id", shopID.ToString());
		var response = await Request.Get("get_encashments", dict, cancelToken);
		// A failed response is thrown with the server's error text before the message is read.
		if (!response.IsSuccess)
		{
			throw new Exception(response.ErrorString);
		}

		var items = new List<Encashment>();
		// The message is turned back into text and parsed as an array, so an empty array gives an
		// empty list.
		foreach (var item in JArray.Parse(response.Message.ToString()))
		{
			var encashment = Entities.Encashment.FromJson(item);
			items.Add(encashment);
		}
		return items;
	}

	/// <summary>
	/// Добавляет новую инкассацию в БД
	/// </summary>
	/// <exception cref="InventoryControl.Service.Exceptions.ServerUnavailableException">сервер недоступен</exception>
	public static async Task AddEncashment(Encashment encashment, int shopID, CancellationToken cancelToken = default(CancellationToken))
	{
		var dict = new Dictionary<String, String>();
		dict.Add("encashment", JsonConvert.SerializeObject(encashment));
		dict.Add("shop_id", shopID.ToString());
		var response = await Request.Post("add_encashment", dict, cancelToken);
		// The server's reply is cast to int and written onto the caller's encashment, so after the
		// await it carries its new id.
		encashment.ID = (int)response.Message;
	}

}
