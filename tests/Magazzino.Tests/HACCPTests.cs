using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Reflection;
using System.Runtime.CompilerServices;
using HACCP.Model;
using HACCP.VVModel;
using LibreriaMagazzino.Model;

namespace Magazzino.Tests
{
    /// <summary>
    /// HACCP (008): the rule that says on which days a room is in use (the temperature and
    /// sanitation grids, their prints and the missing readings rest on it), the checks before a
    /// deadline is deleted and before the non-conforming goods are looked up, and the required
    /// fields of a maintenance and of a usage period. The constructor reads the database, so the
    /// model is made without it and only the steps that need none run.
    /// </summary>
    public class HACCPTests
    {
        private static HACCPVVM Modello() => (HACCPVVM)RuntimeHelpers.GetUninitializedObject(typeof(HACCPVVM));

        private static int Mostrati(string testo)
        {
            lock (System.Windows.MessageBox.Shown)
                return System.Windows.MessageBox.Shown.Count(x => x == testo);
        }

        [Fact]
        public void Cella_operativa_solo_nei_suoi_periodi_estremi_compresi()
        {
            var model = Modello();
            model.ListaPeriodiUtilizzo = new ObservableCollection<Depositoperiodoutilizzo>
            {
                new Depositoperiodoutilizzo { IdDeposito = 3, DataInizio = new DateTime(2024, 3, 1), DataFine = new DateTime(2024, 3, 31) },
                new Depositoperiodoutilizzo { IdDeposito = 3, DataInizio = new DateTime(2024, 6, 1), DataFine = new DateTime(2024, 6, 30) },
            };
            MethodInfo operativo = typeof(HACCPVVM).GetMethod("DepositoOperativo", BindingFlags.NonPublic | BindingFlags.Instance);
            bool Operativo(int iddeposito, DateTime giorno) => (bool)operativo.Invoke(model, new object[] { iddeposito, giorno });

            Assert.True(Operativo(3, new DateTime(2024, 3, 1)));
            Assert.True(Operativo(3, new DateTime(2024, 3, 31)));
            Assert.True(Operativo(3, new DateTime(2024, 6, 15)));
            Assert.False(Operativo(3, new DateTime(2024, 4, 1)));
            Assert.False(Operativo(4, new DateTime(2024, 3, 15)));
        }

        [Fact]
        public void Scadenza_con_manutenzione_non_si_cancella()
        {
            var model = Modello();
            model.ArticoloScadenza = new Articoliscadenze { Id = 9, IdArticolo = 5, IdManutenzione = 2 };
            int prima = Mostrati("Presenza di manutenzione?");

            // No provider is there: reaching the delete would throw.
            model.CancellaScadenzaArticolo();

            Assert.Equal(prima + 1, Mostrati("Presenza di manutenzione?"));
        }

        [Fact]
        public void Merce_non_conforme_chiede_articolo_e_scadenza_lotto_o_matricola()
        {
            var model = Modello();
            model.Cra = new ControlloRicercaArticoli();
            model.NCLotto = "L24";
            int prima = Mostrati("Impostare i dati correttamente");
            model.CaricaNonConforme();

            model.Cra.IdArticolo = 5;
            model.NCLotto = string.Empty;
            model.NCMatricola = string.Empty;
            model.CaricaNonConforme();

            Assert.Equal(prima + 2, Mostrati("Impostare i dati correttamente"));
            Assert.Null(model.ListaRitiro);
        }

        [Fact]
        public void Manutenzione_e_periodo_chiedono_i_campi_obbligatori()
        {
            var manutenzione = new Articolimanutenzioni { IdArticolo = 5, DataManutenzione = new DateTime(2024, 5, 2), IdTipoIntervento = 7 };
            Assert.Equal("Campo obbligatorio", manutenzione["IdTecnicoFirma"]);
            Assert.False(manutenzione.IsValid);
            manutenzione.IdTecnicoFirma = 1;
            Assert.Null(manutenzione["IdTecnicoFirma"]);
            Assert.True(manutenzione.IsValid);

            var periodo = new Depositoperiodoutilizzo { IdDeposito = 3, DataInizio = new DateTime(2024, 3, 1) };
            Assert.Equal("Campo obbligatorio", periodo["DataFine"]);
            Assert.Null(periodo["DataInizio"]);
            Assert.False(periodo.IsValid);
        }
    }
}
