using System;
using System.Collections.Generic;
using System.IO;

namespace Ini
{
    /// <summary>
    /// Reads and writes a plain INI file: [section] lines followed by key=value lines.
    /// Every write is saved to the file at once.
    /// </summary>
    public class IniFile
    {
        public string path;
        private List<string> lines = new List<string>();

        public IniFile(string INIPath)
        {
            path = INIPath;
            if (File.Exists(path))
                lines.AddRange(File.ReadAllLines(path));
        }

        // Index of the line holding the key in the section, or the line after the section's last
        // line (-1 - index) when the key is missing; int.MinValue when the section is missing.
        private int Find(string Section, string Key)
        {
            int i = lines.FindIndex(l => l.Trim() == "[" + Section + "]");
            if (i < 0)
                return int.MinValue;
            for (i++; i < lines.Count && !lines[i].TrimStart().StartsWith("["); i++)
            {
                int eq = lines[i].IndexOf('=');
                if (eq > 0 && lines[i].Substring(0, eq).Trim() == Key)
                    return i;
            }
            return -1 - i;
        }

        public void IniWriteValue(string Section, string Key, string Value)
        {
            int i = Find(Section, Key);
            if (i == int.MinValue)
                lines.AddRange(new[] { "[" + Section + "]", Key + "=" + Value });
            else if (i < 0)
                lines.Insert(-1 - i, Key + "=" + Value);
            else
                lines[i] = Key + "=" + Value;
            File.WriteAllLines(path, lines);
        }

        public string IniReadValue(string Section, string Key)
        {
            int i = Find(Section, Key);
            return i < 0 ? "" : lines[i].Substring(lines[i].IndexOf('=') + 1).Trim();
        }
    }
}
