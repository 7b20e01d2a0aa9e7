/*
 * Holds lists of sizes and colors, with a static Current slot for a shared instance, and converts
 * them to and from JSON through Json.NET.
 */
namespace InventoryControl.Service {
    using System.Collections.Generic;
    using System.Linq.Expressions;
    using Newtonsoft.Json;
    using Newtonsoft.Json.Linq;

    public class ConfigOnline {
        public static ConfigOnline Current;
        public List<string> Sizes { get; set; }
        public List<string> Colors { get; set; }

        public string ToJson() {
            return JsonConvert.SerializeObject(this);
        }

        /// <summary>
        /// Properties absent from the token leave the matching list null.
        /// </summary>
        public static ConfigOnline FromJson(JToken json) {
            return json.ToObject<ConfigOnline>();
        }
    }
}
