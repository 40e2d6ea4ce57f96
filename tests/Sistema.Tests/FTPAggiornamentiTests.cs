using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using FTPAggiornamenti.Model;
using FTPAggiornamenti.VVModel;
using Libreria.GestioneTabelle;

namespace Sistema.Tests
{
    /// <summary>
    /// The updates screen (128_FTPAggiornamenti): the FAQ's checks and areas, the refusal of two
    /// choices at once when an update is saved, and the filter of the updates list. The view
    /// model's constructor reads the database, so it is made without it, and with no provider:
    /// a check that lets the save through would fail on it.
    /// </summary>
    public class FTPAggiornamentiTests
    {
        static FTPAggiornamentiVVM Modello() => (FTPAggiornamentiVVM)RuntimeHelpers.GetUninitializedObject(typeof(FTPAggiornamentiVVM));

        static object Esegui(FTPAggiornamentiVVM vvm, string metodo, params object[] argomenti) =>
            typeof(FTPAggiornamentiVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(vvm, argomenti);

        static List<string> MessaggiDopo(int prima)
        {
            lock (System.Windows.MessageBox.Shown) return System.Windows.MessageBox.Shown.Skip(prima).ToList();
        }

        static int Mostrati()
        {
            lock (System.Windows.MessageBox.Shown) return System.Windows.MessageBox.Shown.Count;
        }

        [Fact]
        public void FaqSenzaTitoloOContenutoNonSiSalva()
        {
            var vvm = Modello();
            vvm.ListaAree = new ObservableCollection<Tabelle>
            {
                new Tabelle { Codice = "C", Selezionato = true }, new Tabelle { Codice = "M" }, new Tabelle { Codice = "P", Selezionato = true }
            };
            vvm.FaqCorrente = new Ftpfaq { Aree = "H" };
            int prima = Mostrati();
            Esegui(vvm, "AggiornaFaq");
            // The areas are rebuilt from the ticked ones before the checks.
            Assert.Equal("CP", vvm.FaqCorrente.Aree);
            Assert.Contains("Impostare il titolo!", MessaggiDopo(prima));

            vvm.FaqCorrente.Titolo = "Chiusura";
            prima = Mostrati();
            Esegui(vvm, "AggiornaFaq");
            Assert.Contains("Impostare il contenuto!", MessaggiDopo(prima));
        }

        [Fact]
        public void AggiornamentoConDueScelteNonSiSalva()
        {
            var vvm = Modello();
            vvm.FTPAggiornamentoCorrente = new FTPAggiornamenti.Model.FTPAggiornamenti { Release = "1.0" };
            vvm.swAggiornaFiles = true;
            vvm.swAggiornaTabellaWeb = true;
            int prima = Mostrati();
            Esegui(vvm, "AggiornaAggiornamenti");
            Assert.Contains("Selezionare solo una scelta!", MessaggiDopo(prima));
        }

        [Fact]
        public void FiltroDegliAggiornamentiPerDescrizione()
        {
            var vvm = Modello();
            var aggiornamento = new FTPAggiornamenti.Model.FTPAggiornamenti { Descrizione = "Aggiornamento 5.2" };
            Assert.False((bool)Esegui(vvm, "LFTPAggiornamentiFiltroDati", aggiornamento));
            typeof(FTPAggiornamentiVVM).GetField("descrizftpaggiornamentifiltro", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(vvm, "5.2");
            Assert.True((bool)Esegui(vvm, "LFTPAggiornamentiFiltroDati", aggiornamento));
            Assert.False((bool)Esegui(vvm, "LFTPAggiornamentiFiltroDati", new FTPAggiornamenti.Model.FTPAggiornamenti { Descrizione = "Aggiornamento 6.0" }));
        }
    }
}
