using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using Controlloricezionefatture.Model;
using Controlloricezionefatture.VVModel;
using LibreriaMagazzino.Model;

namespace Magazzino.Tests
{
    /// <summary>
    /// The check of received invoices (318): the list is read only for a supplier and a document
    /// type, the check opens only on selected notes, and the move to the previous or next note
    /// follows the selected ones by Id. The constructor reads the database, so the model is made
    /// without it (and without its provider: a check that let the read through would fail).
    /// </summary>
    public class ControlloricezionefattureTests
    {
        private static ControlloricezionefattureVVM Modello()
        {
            return (ControlloricezionefattureVVM)RuntimeHelpers.GetUninitializedObject(typeof(ControlloricezionefattureVVM));
        }

        private static object Privato(ControlloricezionefattureVVM model, string nome)
        {
            return typeof(ControlloricezionefattureVVM).GetMethod(nome, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);
        }

        private static bool Mostrato(string messaggio)
        {
            lock (System.Windows.MessageBox.Shown) return System.Windows.MessageBox.Shown.Contains(messaggio);
        }

        [Fact]
        public void Lettura_chiede_fornitore_e_documento()
        {
            var model = Modello();
            model.IdDocumentoMagazzinoFiltro = 4;
            model.IdCliforFiltro = 0;
            model.LeggiMovimenti();
            Assert.True(Mostrato("Scegliere un fornitore"));
            Assert.Null(model.ElencoMovimentiMagazzino);

            model.IdCliforFiltro = 12;
            model.IdDocumentoMagazzinoFiltro = null;
            model.LeggiMovimenti();
            Assert.True(Mostrato("Scegliere un documento"));
            Assert.Null(model.ElencoMovimentiMagazzino);
        }

        [Fact]
        public void Controllo_chiede_un_documento_scelto()
        {
            var model = Modello();
            // No list read yet: nothing happens.
            Privato(model, "ControlloDDT");
            Assert.Null(model.MovimentoCorrente);

            model.ElencoMovimentiMagazzino = new ObservableCollection<ListaMovimentimagazzino> { new ListaMovimentimagazzino { Id = 1 } };
            Privato(model, "ControlloDDT");
            Assert.True(Mostrato("Scegliere almeno un documento"));
            Assert.Null(model.MovimentoCorrente);
        }

        [Fact]
        public void Precedente_e_successivo_tra_i_documenti_scelti()
        {
            var model = Modello();
            model.ElencoMovimentiMagazzino = new ObservableCollection<ListaMovimentimagazzino>
            {
                new ListaMovimentimagazzino { Id = 3, swSelezione = false },
                new ListaMovimentimagazzino { Id = 5, swSelezione = true },
                new ListaMovimentimagazzino { Id = 8, swSelezione = true },
                new ListaMovimentimagazzino { Id = 9, swSelezione = false },
            };
            model.MovimentoCorrente = new Movimentimagazzino { Id = 5 };
            Assert.False((bool)Privato(model, "AbilitaMovimentoPrecedente"));
            Assert.True((bool)Privato(model, "AbilitaMovimentoSuccessivo"));

            model.MovimentoCorrente = new Movimentimagazzino { Id = 8 };
            Assert.True((bool)Privato(model, "AbilitaMovimentoPrecedente"));
            Assert.False((bool)Privato(model, "AbilitaMovimentoSuccessivo"));
        }
    }
}
