/*
 * Checks how backups are recognised from file names, both in the local copies folder and on the
 * FTP server. The view model is made without its constructor, so each test gives it a provider and
 * a folder by reflection, calls the private listing method and reads the list it fills.
 */
using System.Reflection;
using System.Runtime.CompilerServices;
using GestioneCopie.DataAccess;
using GestioneCopie.VVModel;

namespace Sistema.Tests
{
    /// <summary>
    /// The copies screen (218_GestioneCopie): the restore's list of backups in the copies folder,
    /// and the names of the compressed backups on the FTP server. The view model's constructor
    /// reads the database, so it is made without it.
    /// </summary>
    public class GestioneCopieTests
    {
        static GestioneCopieVVM Modello(string percorso)
        {
            var vvm = (GestioneCopieVVM)RuntimeHelpers.GetUninitializedObject(typeof(GestioneCopieVVM));
            // The constructor is skipped, so the private provider field has to be set by hand
            // before the listing runs.
            typeof(GestioneCopieVVM).GetField("provider", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(vvm, new GestioneCopieProvider());
            vvm.PercorsoCopie = percorso;
            return vvm;
        }

        static void ElencaBackup(GestioneCopieVVM vvm) =>
            typeof(GestioneCopieVVM).GetMethod("GetFilebak", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(vvm, null);

        [Fact]
        public void RipristinoElencaIBackupDellaCartella()
        {
            string cartella = Directory.CreateTempSubdirectory().FullName;
            try
            {
                // Five characters, so this backup's size is expected to be 5.
                File.WriteAllText(Path.Combine(cartella, "ZENRELOR_DB.bak"), "12345");
                File.WriteAllText(Path.Combine(cartella, "ZENRELOR_HOTDEMO.zbk"), "1");
                File.WriteAllText(Path.Combine(cartella, "CREATABELLE.bak"), "1");
                File.WriteAllText(Path.Combine(cartella, "ZENRELOR_System.bak"), "1");
                File.WriteAllText(Path.Combine(cartella, "note.bak"), "1");
                File.WriteAllText(Path.Combine(cartella, "ZENRELOR_PAGDEMO.txt"), "1");
                var vvm = Modello(cartella);
                ElencaBackup(vvm);

                // System's backups are added only on request; other names and extensions are not backups.
                Assert.Equal(new[] { "CREATABELLE", "DB", "HOTDEMO" }, vvm.ListaDatabase.Select(x => x.Nome).OrderBy(x => x));
                var db = vvm.ListaDatabase.Single(x => x.Nome == "DB");
                // A .bak file is listed as not compressed and a .zbk file as compressed. The
                // ZENRELOR_ prefix is dropped from the names.
                Assert.False(db.Compresso);
                Assert.Equal(5, db.Dimensione);
                Assert.True(vvm.ListaDatabase.Single(x => x.Nome == "HOTDEMO").Compresso);
            }
            finally { Directory.Delete(cartella, true); }
        }

        [Fact]
        public void CartellaInesistenteSvuotaPercorsoELista()
        {
            var vvm = Modello(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString()));
            ElencaBackup(vvm);
            // A folder that does not exist clears the path as well as the list.
            Assert.Equal(string.Empty, vvm.PercorsoCopie);
            Assert.Empty(vvm.ListaDatabase);
        }

        [Theory]
        [InlineData("123ZENRELOR_DB.zbk", "DB", "123")]
        [InlineData("9999CREATABELLE.zbk", "CREATABELLE", "9999")]
        [InlineData("ZENRELOR_DB.zbk", null, null)]
        [InlineData("123ALTRO.zbk", null, null)]
        public void NomiDeiBackupSulServerFtp(string file, string nome, string licenza)
        {
            // Leading digits give the licence number and the rest gives the database name. A name
            // with no leading digits, or with neither the ZENRELOR_ prefix nor CREATABELLE, gives
            // null.
            var database = GestioneCopieProvider.LeggiFileFtp(file);
            Assert.Equal(nome, database?.Nome);
            Assert.Equal(licenza, database?.LicenzaUso);
        }
    }
}
