using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;

namespace Main.Tests
{
    /// <summary>
    /// Main's menu script (050_Main/src/Database/Menu.sql) against the repository's own folders and Main's
    /// code: each menu row names a program whose assembly is a part with its entry page (Page.xaml at the
    /// root of its src/, x:Class &lt;Namespace&gt;.Page1) or one of Main's internal commands, each such part
    /// has its row, and each name that Main looks up has its program.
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

        /// <summary>
        /// The names that Main looks up among the programs: the commands of MainWindow.ZENRELORRichiamoInterno,
        /// which a menu row or a name typed in Esegui reaches, and the names its code asks for by name.
        /// </summary>
        private static HashSet<string> NomiCercatiDaMain(string radice)
        {
            var src = Path.Combine(radice, "050_Main", "src");
            var finestra = File.ReadAllText(Path.Combine(src, "MainWindow.xaml.cs"));
            var richiamo = Regex.Match(finestra, @"void ZENRELORRichiamoInterno\(.*?\n        }\r?\n", RegexOptions.Singleline).Value;
            var codice = finestra + File.ReadAllText(Path.Combine(src, "DataAccess", "MainProvider.cs"));
            return Regex.Matches(richiamo, "case \"([a-z]+)\":").Select(m => m.Groups[1].Value)
                .Concat(Regex.Matches(codice, "(?:NomeAssembly == |GetProgramma\\()\"(\\w+)\"").Select(m => m.Groups[1].Value.ToLowerInvariant()))
                .ToHashSet();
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
        public void Ogni_riga_del_menu_apre_una_parte_o_un_comando_di_Main()
        {
            var radice = Radice();
            var pagine = PagineIngresso(radice);
            var comandi = NomiCercatiDaMain(radice);
            var (programmi, righe) = LeggiScript(radice);

            Assert.NotEmpty(righe);
            foreach (var idprogramma in righe)
            {
                Assert.True(programmi.ContainsKey(idprogramma), "programma " + idprogramma + " senza riga in programmi");
                Assert.True(pagine.ContainsValue(programmi[idprogramma]) || comandi.Contains(programmi[idprogramma]), programmi[idprogramma] + ": né una parte né un comando di Main");
            }
        }

        [Fact]
        public void Ogni_nome_che_Main_cerca_ha_il_suo_programma()
        {
            var radice = Radice();
            var cercati = NomiCercatiDaMain(radice);
            // SQL Server's default collation ignores case, as Main's switch does.
            var programmi = LeggiScript(radice).programmi.Values.Select(n => n.ToLowerInvariant()).ToHashSet();

            var mancanti = cercati.Where(n => !programmi.Contains(n)).ToList();
            Assert.Contains("clu", cercati);
            Assert.Empty(mancanti);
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
