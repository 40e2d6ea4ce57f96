using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using Etichette.Model;
using Etichette.VVModel;
using LibreriaModelStampe.Model;

namespace Magazzino.Tests
{
    /// <summary>
    /// The label layouts (188): the checks behind the save buttons of a label and of its lines,
    /// the editors each line field shows, the fields each label type offers, and the refused
    /// duplicate name. The constructor reads the fields and the layouts from the database, so the
    /// model is made without it.
    /// </summary>
    public class EtichetteTests
    {
        private static EtichetteVVM Modello()
        {
            return (EtichetteVVM)RuntimeHelpers.GetUninitializedObject(typeof(EtichetteVVM));
        }

        private static bool Abilita(EtichetteVVM model, string nome)
        {
            return (bool)typeof(EtichetteVVM).GetMethod(nome, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);
        }

        [Fact]
        public void Etichetta_salvata_con_descrizione_e_misure()
        {
            var model = Modello();
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));
            // As AggiungiEtichetta makes a new label: one row, one column, no size yet.
            model.EtichettaCorrente = new ModuliStampa { Descrizione = "Scaffale", TipoInterfaccia = "GE", Righe = 1, Colonne = 1, TipoEtichetta = "AN" };
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));
            model.EtichettaCorrente.Altezza = 30;
            model.EtichettaCorrente.Larghezza = 60;
            Assert.True(Abilita(model, "AbilitaAggiornaCommand"));
            model.EtichettaCorrente.Descrizione = "";
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));

            // Copying, deleting and adding lines wait for the label to be saved.
            Assert.False(Abilita(model, "AbilitaDuplicaCommand"));
            Assert.False(Abilita(model, "AbilitaNuovoRigoCommand"));
            model.EtichettaCorrente.Id = 5;
            Assert.True(Abilita(model, "AbilitaDuplicaCommand"));
            Assert.True(Abilita(model, "AbilitaNuovoRigoCommand"));
        }

        [Fact]
        public void Rigo_salvato_con_posizione_font_e_campo_non_ripetuto()
        {
            var model = Modello();
            model.ListaRighiEtichetta = new ObservableCollection<ModuliStampaDettaglio>
            {
                new ModuliStampaDettaglio { Id = 1, IdSegnalibro = 300, PosizioneX = 1, PosizioneY = 1, Font = "Arial", DimensioneFont = 12 },
                new ModuliStampaDettaglio { Id = 2, IdSegnalibro = 356, PosizioneX = 1, PosizioneY = 5, Font = "Arial", DimensioneFont = 12 },
            };
            model.EtichettaRigo = new ModuliStampaDettaglio { IdSegnalibro = 301, Font = "Arial", DimensioneFont = 12, PosizioneX = 10 };
            Assert.False(Abilita(model, "AbilitaAggiornaRigoCommand"));
            model.EtichettaRigo.PosizioneY = 20;
            Assert.True(Abilita(model, "AbilitaAggiornaRigoCommand"));

            // A font name is needed, except for field 342; a size always.
            model.EtichettaRigo.Font = null;
            Assert.False(Abilita(model, "AbilitaAggiornaRigoCommand"));
            model.EtichettaRigo.IdSegnalibro = 342;
            Assert.True(Abilita(model, "AbilitaAggiornaRigoCommand"));
            model.EtichettaRigo.DimensioneFont = 0;
            Assert.False(Abilita(model, "AbilitaAggiornaRigoCommand"));
            model.EtichettaRigo.DimensioneFont = 10;
            model.EtichettaRigo.Font = "Arial";

            // A field once a label, but the fixed texts may repeat, and a line matches itself.
            model.EtichettaRigo.IdSegnalibro = 300;
            Assert.False(Abilita(model, "AbilitaAggiornaRigoCommand"));
            model.EtichettaRigo.Id = 1;
            Assert.True(Abilita(model, "AbilitaAggiornaRigoCommand"));
            model.EtichettaRigo = new ModuliStampaDettaglio { IdSegnalibro = 356, Font = "Arial", DimensioneFont = 12, PosizioneX = 3, PosizioneY = 3 };
            Assert.True(Abilita(model, "AbilitaAggiornaRigoCommand"));

            // Only a saved line can be deleted.
            Assert.False(Abilita(model, "AbilitaCancellaRigoCommand"));
            model.EtichettaRigo.Id = 2;
            Assert.True(Abilita(model, "AbilitaCancellaRigoCommand"));
        }

        [Fact]
        public void Campo_del_rigo_sceglie_gli_editor()
        {
            var model = Modello();
            model.EtichettaRigo = new ModuliStampaDettaglio { IdSegnalibro = 367 };
            model.ImpostaTipoRigo();
            Assert.True(model.swTestoFisso);
            Assert.True(model.swFont);
            Assert.False(model.swDescrizione);

            model.EtichettaRigo.IdSegnalibro = 342;
            model.ImpostaTipoRigo();
            Assert.False(model.swTestoFisso);
            Assert.False(model.swFont);

            model.EtichettaRigo.IdSegnalibro = 377;
            model.ImpostaTipoRigo();
            Assert.True(model.swDescrizione);
            Assert.True(model.swFont);
        }

        [Fact]
        public void Tipo_etichetta_sceglie_i_campi_della_sua_tabella()
        {
            var model = Modello();
            model.EtichettaCorrente = new ModuliStampa { TipoEtichetta = "AA" };
            model.ImpostaListaTipo();
            Assert.Null(model.ListaSegnalibriTipo);

            model.ListaSegnalibri = new ObservableCollection<Segnalibri>
            {
                new Segnalibri { Id = 1, NomeTabella = "Articoli", Descrizione = "Codice articolo" },
                new Segnalibri { Id = 2, NomeTabella = "Anagrafica", Descrizione = "Ragione sociale" },
                new Segnalibri { Id = 3, NomeTabella = "Movmag", Descrizione = "Numero documento" },
                new Segnalibri { Id = 4, NomeTabella = "Articoli", Descrizione = "Prezzo" },
            };
            model.ImpostaListaTipo();
            Assert.Equal(new[] { 1, 4 }, model.ListaSegnalibriTipo.Select(x => x.Id));
            model.EtichettaCorrente.TipoEtichetta = "DM";
            model.ImpostaListaTipo();
            Assert.Equal(3, Assert.Single(model.ListaSegnalibriTipo).Id);
            // Another type leaves the fields as they were.
            model.EtichettaCorrente.TipoEtichetta = "XX";
            model.ImpostaListaTipo();
            Assert.Equal(3, Assert.Single(model.ListaSegnalibriTipo).Id);
        }

        [Fact]
        public void Etichetta_con_nome_gia_usato_non_salvata()
        {
            var model = Modello();
            model.ListaEtichette = new ObservableCollection<ModuliStampa>
            {
                new ModuliStampa { Id = 7, Descrizione = "Prezzi scaffale 188" },
            };
            // A new label (Id 0) under a saved label's name stops before the database.
            model.EtichettaCorrente = new ModuliStampa { Descrizione = "Prezzi scaffale 188", Altezza = 30, Larghezza = 60, Righe = 1, Colonne = 1 };
            model.AggiornaEtichetta();
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Attenzione! Etichetta già presente.", System.Windows.MessageBox.Shown);
            Assert.Equal(0, model.EtichettaCorrente.Id);
        }
    }
}
