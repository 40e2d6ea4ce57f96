/*
 * Checks the fund model's derived totals directly, and reaches the view model's private checks by
 * reflection on an instance whose constructor never ran. Because of that, every field those checks
 * read starts at its default and is set by hand. Modello supplies that instance, and Chiama
 * invokes a named non-public instance method on it and returns the boxed result. The
 * duplicate-start test reads the shared list of shown messages. It counts that list before the
 * call so that only the messages of that call are searched.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using CasseEdili.Model;
using CasseEdili.VVModel;

namespace Paghe.Tests
{
    /// <summary>
    /// The building-trade funds (175): the contribution totals that follow each rate, and the checks
    /// behind saving a fund, saving a new contribution and the list's filter. The view model's
    /// constructor reads the database, so it is made without it.
    /// </summary>
    [Collection("Errore validazione")]
    public class CasseEdiliTests
    {
        /// <summary>
        /// GetUninitializedObject allocates the object without running any constructor, so every
        /// field keeps its default value until a test sets it.
        /// </summary>
        private static CasseediliVVM Modello() => (CasseediliVVM)RuntimeHelpers.GetUninitializedObject(typeof(CasseediliVVM));

        /// <summary>
        /// A misspelt name makes GetMethod return null, and the Invoke then throws. An exception
        /// raised inside the method arrives wrapped in TargetInvocationException.
        /// </summary>
        private static object Chiama(CasseediliVVM model, string metodo, params object[] argomenti) =>
            typeof(CasseediliVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);

        [Fact]
        public void Totali_dei_contributi_per_cassa_azienda_e_dipendente()
        {
            var contributi = new Casseedilicontributi
            {
                CtrCassaEdileAzienda = 2.5m,
                CtrCassaEdileDipendente = 0.9m,
                CtrQuoteProvincialiAzienda = 0.4m,
                CtrQuoteNazionaliDipendente = 0.1m,
                CtrApeAzienda = 1.0m,
                CtrAltro4Azienda = 0.2m
            };
            // Each item total joins the employer's and the employee's rate of that item: 2.5 + 0.9
            // = 3.4. The provincial and national items have only one side set, so their totals
            // equal that one rate.
            Assert.Equal(3.4m, contributi.CtrCassaEdileCtrTot);
            Assert.Equal(0.4m, contributi.CtrQuoteProvincialiCtrTot);
            Assert.Equal(0.1m, contributi.CtrQuoteNazionaliCtrTot);
            // APE and the other funds have only the employer's rate.
            Assert.Equal(4.1m, contributi.CtrAziendaCtrTot);
            Assert.Equal(1.0m, contributi.CtrDipendenteCtrTot);
            // 5.1 is the employer total 2.5 + 0.4 + 1.0 + 0.2 = 4.1 plus the employee total 0.9 +
            // 0.1 = 1.0.
            Assert.Equal(5.1m, contributi.CtrTotaleCtrTot);
        }

        [Fact]
        public void Totali_ricalcolati_da_capo_quando_una_quota_torna_vuota()
        {
            var contributi = new Casseedilicontributi { CtrCassaEdileAzienda = 2m, CtrCassaEdileDipendente = 1m };
            // Had the total only added each change, it would read 2 + 1 + 3 = 6 here rather than 3
            // + 1 = 4.
            contributi.CtrCassaEdileAzienda = 3m;
            Assert.Equal(4m, contributi.CtrTotaleCtrTot);
            // Empty rates count as zero, so clearing both leaves the totals at 0 rather than at
            // the old value or null.
            contributi.CtrCassaEdileAzienda = null;
            contributi.CtrCassaEdileDipendente = null;
            Assert.Equal(0m, contributi.CtrCassaEdileCtrTot);
            Assert.Equal(0m, contributi.CtrTotaleCtrTot);
        }

        [Fact]
        public void Una_cassa_si_salva_con_descrizione_e_provincia()
        {
            var model = Modello();
            // With no current fund at all, the check answers false rather than throwing.
            Assert.False((bool)Chiama(model, "CanAggiornaCasseedili"));
            // A province created without an Id does not count as chosen, so a description alone is
            // not enough.
            model.CassaedileCorrente = new Casseedili { Provincia = new Province() , Descrizione = "Cassa edile di Roma" };
            Assert.False((bool)Chiama(model, "CanAggiornaCasseedili"));
            model.CassaedileCorrente.Provincia = new Province { Id = 58, Descrizione = "ROMA" };
            Assert.True((bool)Chiama(model, "CanAggiornaCasseedili"));
            // An empty description fails the check even when the province is valid.
            model.CassaedileCorrente.Descrizione = "";
            Assert.False((bool)Chiama(model, "CanAggiornaCasseedili"));
        }

        [Fact]
        public void Un_nuovo_contributo_con_decorrenza_gia_presente_non_si_salva()
        {
            var model = Modello();
            var decorrenza = new DateTime(2024, 1, 1);
            model.LCasseediliContributi = new ObservableCollection<Casseedilicontributi> { new Casseedilicontributi { Id = 4, Decorrenza = decorrenza } };
            model.CassaedileContributiCorrente = new Casseedilicontributi { Decorrenza = decorrenza };
            int prima;
            // This lock matches the one around the search below. The count taken here skips
            // messages left by earlier tests.
            lock (System.Windows.MessageBox.Shown) prima = System.Windows.MessageBox.Shown.Count;
            // The model has no provider: reaching the save would throw.
            Chiama(model, "AggiornaCasseediliContributi");
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains(System.Windows.MessageBox.Shown.Skip(prima), m => m.Contains("esistono già i dati per questa decorrenza"));
        }

        [Fact]
        public void Il_filtro_cerca_la_descrizione_senza_badare_alle_maiuscole()
        {
            var model = Modello();
            var cassa = new Casseedili { Descrizione = "Cassa Edile di Roma" };
            // With the filter text never set, the check gives false.
            Assert.False((bool)Chiama(model, "LCasseediliViewFiltroDescrizione", cassa));
            // The filter text lives in a non-public property, so it is set by reflection. "edil"
            // matches inside "Edile" only because case is ignored.
            typeof(CasseediliVVM).GetProperty("descrizionefiltro", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(model, "edil");
            Assert.True((bool)Chiama(model, "LCasseediliViewFiltroDescrizione", cassa));
            typeof(CasseediliVVM).GetProperty("descrizionefiltro", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(model, "napoli");
            Assert.False((bool)Chiama(model, "LCasseediliViewFiltroDescrizione", cassa));
        }
    }
}
