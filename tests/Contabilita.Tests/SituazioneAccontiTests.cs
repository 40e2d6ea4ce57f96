using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows;
using SituazioneAcconti.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// The deposits page (SituazioneAccontiVVM): its checks stop the print up to a date and the
    /// load of the spent deductible deposits before any query. The view model's constructor reads
    /// the database, so it is skipped; its provider stays unset, so a query reached would throw.
    /// </summary>
    public class SituazioneAccontiTests
    {
        private static SituazioneAccontiVVM Situazione()
        {
            return (SituazioneAccontiVVM)RuntimeHelpers.GetUninitializedObject(typeof(SituazioneAccontiVVM));
        }

        // Other tests show messages at the same time: the list is read under its lock.
        private static List<string> Messaggi(int dopo)
        {
            lock (MessageBox.Shown) return MessageBox.Shown.Skip(dopo).ToList();
        }

        private static int Contati()
        {
            lock (MessageBox.Shown) return MessageBox.Shown.Count;
        }

        [Fact]
        public void EstintiSoloConIlPeriodoIntero()
        {
            var model = Situazione();
            model.DallaDataFiltro = new DateTime(2025, 1, 1);
            int messaggi = Contati();

            typeof(SituazioneAccontiVVM).GetMethod("CaricaEstintiPeriodo", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);

            Assert.Contains("Definire il periodo!", Messaggi(messaggi));
            Assert.Null(model.ListaAccontiAScalare);
        }

        [Fact]
        public void StampaAllaDataSenzaDataFinale()
        {
            var model = Situazione();
            model.swStampaAllaData = true;
            model.DallaDataFiltro = new DateTime(2025, 1, 1);
            int messaggi = Contati();

            model.Stampa();

            Assert.Contains("Impostare la data finale!", Messaggi(messaggi));
        }
    }
}
