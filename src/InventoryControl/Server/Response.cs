/*
 * Holds the outcome of one server call: a numeric code where 0 means success, the JSON payload,
 * and whether the failure came from no reply at all. The factory methods are the only places in
 * the code here that set these fields.
 */
namespace InventoryControl.Server
{
    public class Response
    {
        public int Code { get; set; }
        public Newtonsoft.Json.Linq.JToken Message { get; set; }
        public object Result { get; set; }
        public bool IsConnectionError { get; set; }

        public bool IsSuccess
        {
            get
            {
                return Code == 0;
            }
        }
        
        public bool IsTariffExpired
        {
            get
            {
                return Code == 1; 
            }

        }

        /// <summary>
        /// Error and ErrorConnection store the text under "error" in a JObject. For a success
        /// payload that is an array or a plain value, or has no such key, the lookup throws and an
        /// empty string is returned.
        /// </summary>
        public string ErrorString
        {
            get
            {
                try
                {
                    return Message["error"].ToString();
                }
                catch
                {
                    return string.Empty;
                }
               
            }
        }

        /// <summary>
        /// Code keeps its default of 0, so IsSuccess is true.
        /// </summary>
        public static Response Success(Newtonsoft.Json.Linq.JToken message)
        {
            return new Response { Message = message };
        }

        public static Response Error(int code, string message)
        {
            var msg = new Newtonsoft.Json.Linq.JObject();
            msg["error"] = message;
            return new Response { Code = code, Message = msg };
        }

        public static Response ErrorConnection(int code, string message)
        {
            var msg = new Newtonsoft.Json.Linq.JObject();
            msg["error"] = message;
            return new Response { Code = code, Message = msg, IsConnectionError = true };
        }
    }
}
