using System;
using System.Collections.Generic;
using System.Threading;
using System.Threading.Tasks;

namespace InventoryControl.Server
{
    /// <summary>
    /// Calls to the utility host, and the date format the server calls share.
    /// </summary>
    public static class Utils
    {
        public static string DateToShortStr(DateTime date)
        {
            return Service.Utils.DateToShortStr(date);
        }

        /// <summary>
        /// The caption of the printer driver download link.
        /// </summary>
        public static async Task<string> GetDriverDownloadTitle(CancellationToken cancelToken)
        {
            var response = await Request.GetAlternate(Request.UpdateHost, new Dictionary<string, string> { { "method", "get_driver_download_title" } }, cancelToken);
            return response.Message.ToString();
        }
    }
}
