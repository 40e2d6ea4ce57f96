using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;

namespace Main.Tests
{
    /// <summary>
    /// Main's menu script (050_Main/src/Database/Menu.sql) against the repository's own folders: each
    /// menu row names a program whose assembly is a part with its entry page (Page.xaml at the root of
    /// its src/, x:Class &lt;Namespace&gt;.Page1), and each such part has its row.
    /// </summary>
    public class MenuScriptTests
    {
        private static string Radice()
        {
            var dir = new DirectoryInfo(AppContext.BaseDirectory);
            while (dir != null && !File.Exists(Path.Combine(dir.FullName, "Suite.slnx")))
                dir = dir.Parent;
            Assert.NotNull(dir);
            return dir.FullName;
        }

        /// <summary>Namespace of each part's entry page (x:Class without ".Page1"), by folder.</summary>
        private static Dictionary<string, string> PagineIngresso(string radice)
        {
            var result = new Dictionary<string, string>();
            foreach (var cartella in Directory.GetDirectories(radice).Where(d => Regex.IsMatch(Path.GetFileName(d), @"^\d{3}_")))
            {
                var src = Path.Combine(cartella, "src");
                if (!Directory.Exists(src)) continue;
                var pagina = Directory.GetFiles(src, "*.xaml").FirstOrDefault(f => string.Equals(Path.GetFileName(f), "Page.xaml", StringComparison.OrdinalIgnoreCase));
                if (pagina == null) continue;
                var m = Regex.Match(File.ReadAllText(pagina), "x:Class=\"([^\"]+)\\.Page1\"");
                if (m.Success) result[Path.GetFileName(cartella)] = m.Groups[1].Value;
            }
            return result;
        }

        private static (Dictionary<int, string> programmi, List<int> righe) LeggiScript(string radice)
        {
            var sql = File.ReadAllText(Path.Combine(radice, "050_Main", "src", "Database", "Menu.sql"));
            var programmi = Regex.Matches(sql, @"INSERT INTO \[programmi\] \(\[Id\], \[NomeAssembly\]\) VALUES \((\d+), N'([^']+)'\)")
                .ToDictionary(m => int.Parse(m.Groups[1].Value), m => m.Groups[2].Value);
            var righe = Regex.Matches(sql, @"INSERT INTO \[tabmenu\] \([^)]*\) VALUES \(\d+, \d+, \d+, (\d+|NULL),")
                .Where(m => m.Groups[1].Value != "NULL").Select(m => int.Parse(m.Groups[1].Value)).ToList();
            return (programmi, righe);
        }

        [Fact]
        public void Ogni_riga_del_menu_apre_una_parte_con_la_sua_pagina()
        {
            var radice = Radice();
            var pagine = PagineIngresso(radice);
            var (programmi, righe) = LeggiScript(radice);

            Assert.NotEmpty(righe);
            foreach (var idprogramma in righe)
            {
                Assert.True(programmi.ContainsKey(idprogramma), "programma " + idprogramma + " senza riga in programmi");
                Assert.Contains(programmi[idprogramma], pagine.Values);
            }
        }

        [Fact]
        public void Ogni_parte_con_pagina_di_ingresso_ha_la_sua_riga()
        {
            var radice = Radice();
            var (programmi, righe) = LeggiScript(radice);
            var nelmenu = righe.Select(id => programmi[id]).ToHashSet();

            var mancanti = PagineIngresso(radice).Where(p => !nelmenu.Contains(p.Value)).Select(p => p.Key).ToList();
            Assert.Empty(mancanti);
        }
    }
}
