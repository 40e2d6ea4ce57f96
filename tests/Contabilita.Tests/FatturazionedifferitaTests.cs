using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows;
using Fatturazionedifferita.Model;
using Fatturazionedifferita.VVModel;
using LibreriaMagazzino.Model;

namespace Contabilita.Tests
{
    /// <summary>
    /// Deferred invoicing (FatturazionedifferitaVVM). The invoices are built from DDTs and
    /// deposits read from the database, and GeneraFatture opens the customer filter window, so
    /// only the selection's check, the site check and the activity rule are reached here; the
    /// constructor reads the database and is skipped.
    /// </summary>
    public class FatturazionedifferitaTests
    {
        private static FatturazionedifferitaVVM Modello()
        {
            return (FatturazionedifferitaVVM)RuntimeHelpers.GetUninitializedObject(typeof(FatturazionedifferitaVVM));
        }

        private static object Chiama(FatturazionedifferitaVVM model, string metodo, params object[] argomenti)
        {
            return typeof(FatturazionedifferitaVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Public | BindingFlags.Instance).Invoke(model, argomenti);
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
        public void GeneraSelezioneSenzaDDTSpuntati()
        {
            var model = Modello();
            model.ListaDDT = new ObservableCollection<Movimentimagazzino> { new Movimentimagazzino { Id = 1 }, new Movimentimagazzino { Id = 2 } };
            int prima = Contati();

            model.GeneraSelezione();

            Assert.Contains("Nessun DDT selezionato", Messaggi(prima));
            Assert.Empty(model.ListaDDT);
            Assert.Null(model.ListaFatture);
        }

        [Fact]
        public void CantiereDellAppalto()
        {
            var model = Modello();
            model.ListaCommesse = new ObservableCollection<Aziendeappaltocommessa>
            {
                new Aziendeappaltocommessa(),
                new Aziendeappaltocommessa { Id = 4, Cantiere = 7 },
            };
            int prima = Contati();

            Assert.True((bool)Chiama(model, "ctrCantiere", 4, 7, "T"));
            // No contract or no site: nothing to check.
            Assert.True((bool)Chiama(model, "ctrCantiere", null, 9, "T"));
            Assert.True((bool)Chiama(model, "ctrCantiere", 4, 0, "T"));
            Assert.DoesNotContain("Cantiere non appartenente all'appalto", Messaggi(prima));

            Assert.False((bool)Chiama(model, "ctrCantiere", 4, 9, "T"));
            Assert.Contains("Cantiere non appartenente all'appalto", Messaggi(prima));
        }

        [Fact]
        public void AttivitaDalDepositoDellaFattura()
        {
            var model = Modello();
            model.ListaDepositi = new ObservableCollection<Deposito>
            {
                new Deposito { Id = 1, IdAziendeAttivita = 10, CodiceAttivita = 1 },
                new Deposito { Id = 2, IdAziendeAttivita = 20, CodiceAttivita = 2, swDepositoPrincipale = true },
                new Deposito { Id = 3, IdAziendeAttivita = 30, CodiceAttivita = 3 },
            };
            var righe = new ObservableCollection<Movimentimagazzinoarticoli> { new Movimentimagazzinoarticoli(), new Movimentimagazzinoarticoli { IdDeposito = 3 } };

            // The header's deposit first.
            Chiama(model, "clcAttivita", new Movimentimagazzino { IdDeposito = 1, ListaMovimentiArticoli = righe });
            Assert.Equal((10, 1), (model.IdAttivita, model.CodiceAttivita));

            // Without it, the first row that names a deposit.
            Chiama(model, "clcAttivita", new Movimentimagazzino { IdDeposito = 99, ListaMovimentiArticoli = righe });
            Assert.Equal((30, 3), (model.IdAttivita, model.CodiceAttivita));

            // With no rows, the main deposit.
            Chiama(model, "clcAttivita", new Movimentimagazzino { ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>() });
            Assert.Equal((20, 2), (model.IdAttivita, model.CodiceAttivita));
        }
    }
}
