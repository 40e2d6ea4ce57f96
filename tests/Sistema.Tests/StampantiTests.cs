using System.Collections.ObjectModel;
using System.Linq;
using System.Runtime.CompilerServices;
using Stampanti.Model;
using Stampanti.VVModel;
using Stampante = Stampanti.Model.Stampanti;

namespace Sistema.Tests
{
    /// <summary>
    /// The printers (141_Stampanti): the checks that stop a printer or a receipt role from being
    /// saved (Aggiorna, AggiornaRuolo) before the provider is reached. The view model's constructor
    /// reads the database, so it is made without it and without a provider.
    /// </summary>
    public class StampantiTests
    {
        private static string[] Mostrati(System.Action azione)
        {
            int prima;
            lock (System.Windows.MessageBox.Shown) prima = System.Windows.MessageBox.Shown.Count;
            azione();
            lock (System.Windows.MessageBox.Shown) return System.Windows.MessageBox.Shown.Skip(prima).ToArray();
        }

        [Fact]
        public void StampanteGiaPresenteNonVieneSalvata()
        {
            var model = (StampantiVVM)RuntimeHelpers.GetUninitializedObject(typeof(StampantiVVM));
            model.ListaStampanti = new ObservableCollection<Stampante> { new Stampante { Id = 4, Descrizione = "CUCINA", NomeStampante = "EPSON" } };
            model.ItemCorrente = new Stampante { Descrizione = "CUCINA", NomeStampante = "HP" };
            Assert.Contains("Attenzione! Stampante già presente.", Mostrati(model.Aggiorna));
        }

        [Fact]
        public void RuoloScontrinoSenzaDatiDelRegistratore()
        {
            var model = (StampantiVVM)RuntimeHelpers.GetUninitializedObject(typeof(StampantiVVM));
            model.RuoloCorrente = new Stampantiruoli { Tipo = "SCONTRINO", RTTipo = "CUSRT" };
            var mostrati = Mostrati(model.AggiornaRuolo);
            Assert.Contains("Impostare Indirizzo IP", mostrati);
            Assert.DoesNotContain("Impostare la porta (9100)", mostrati);

            // Every missing field of the register is told in one pass, and nothing is saved.
            model.RuoloCorrente = new Stampantiruoli { Tipo = "SCONTRINO", RTTipo = "CUSRT", RTIndirizzoIP = "127.0.0.1" };
            mostrati = Mostrati(model.AggiornaRuolo);
            Assert.Contains("Impostare la porta (9100)", mostrati);
            Assert.Contains("Impostare la Matricola ", mostrati);

            model.RuoloCorrente = new Stampantiruoli { Tipo = "SCONTRINO", RTTipo = "HYDRT", RTIndirizzoIP = "127.0.0.1" };
            mostrati = Mostrati(model.AggiornaRuolo);
            Assert.Contains("Impostare il modello (TCP/UDP)", mostrati);
            Assert.Contains("Impostare la porta (9101)", mostrati);
        }

        [Fact]
        public void CampiObbligatoriDellaStampante()
        {
            var s = new Stampante { Descrizione = "CUCINA" };
            Assert.Equal("Campo obbligatorio", s["NomeStampante"]);
            Assert.Null(s["Descrizione"]);
            Assert.False(s.IsValid);
            s.NomeStampante = "EPSON";
            Assert.Null(s["NomeStampante"]);
            Assert.True(s.IsValid);
        }
    }
}
