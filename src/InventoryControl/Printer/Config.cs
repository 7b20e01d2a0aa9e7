using Newtonsoft.Json;
using System;
using System.IO;

namespace InventoryControl.Printer
{
    /// <summary>
    /// Settings kept on this computer: the server address, the licence key, the last login and the
    /// label margins for barcode printing, stored as JSON in Data\config.json beside the program.
    /// </summary>
    public class Config
    {
        private static readonly string FilePath = AppDomain.CurrentDomain.BaseDirectory + @"Data\config.json";
        private static Config current;

        public static Config Current
        {
            get
            {
                if (current == null)
                {
                    try
                    {
                        current = JsonConvert.DeserializeObject<Config>(File.ReadAllText(FilePath));
                    }
                    catch
                    {
                    }
                    current = current ?? new Config();
                }
                return current;
            }
        }

        /// <summary>
        /// The server the client, trial and update hosts are under (Server.Request).
        /// </summary>
        public string Server { get; set; } = "http://127.0.0.1:9010/";
        /// <summary>
        /// This installation's licence key, sent as App.SoftKey.
        /// </summary>
        public string SoftKey { get; set; }
        public string Login { get; set; }
        public int LabelLeftMargin { get; set; }
        public int LabelRightMargin { get; set; }
        public int LabelTopMargin { get; set; }
        public int LabelBottomMargin { get; set; }

        public void Save()
        {
            Directory.CreateDirectory(Path.GetDirectoryName(FilePath));
            File.WriteAllText(FilePath, JsonConvert.SerializeObject(this, Formatting.Indented));
        }
    }
}
