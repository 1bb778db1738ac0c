using PeldarexOfflineDte;
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;

namespace ElraRa
{
    static class MasterConnectionsHandler
    {
        /// <summary>
        /// Gets all the connections from the text file. There are new lines to avoid having to seralize the dictionary
        /// item - This is the connections that can be chosen in the form
        /// </summary>
        /// <param name="path">The full path to the txt file to read from</param>
        /// <returns>Key - connection name, value - the connection string</returns>
        public static Dictionary<string, string> GetAllLogConnections(string path)
        {
            Dictionary<string, string> keyValuePairs = new Dictionary<string, string>();

            // Any failure, including a duplicate name throwing from Add, ends reading; pairs added
            // before it are still returned, and a missing file yields an empty dictionary.
            try
            {
                string[] lines = File.ReadAllLines(path);

                foreach (var line in lines)
                {
                    string[] values = line.Split(new[] { "&&&" }, StringSplitOptions.None);
                    // A line must split into exactly two parts, so a name or connection string
                    // containing "&&&" makes the line be skipped, as do blank lines.
                    if (values.Length == 2)
                        keyValuePairs.Add(values[0], values[1]);
                }
            }
            catch (Exception ex)
            {
                Debug.WriteLine(ex.Message);
            }

            return keyValuePairs;
        }

        /// <summary>
        /// Saves all the connections to the path with a new line for each item
        /// </summary>
        public static bool SaveAllLogConnections(string path, Dictionary<string, string> keyValuePairs)
        {
            bool result = false;

            try
            {
                string txt = "";
                foreach (var item in keyValuePairs)
                {
                    // Keys and values are written as-is, so a "&&&" inside either will stop the
                    // line being read back.
                    txt += item.Key + "&&&" + item.Value + Environment.NewLine;
                }

                File.WriteAllText(path, txt);
                // Only reached when the write succeeded; any exception leaves false.
                result = true;
            }
            catch (Exception ex)
            {
                Debug.WriteLine(ex.Message);
            }

            return result;
        }
    }
}
