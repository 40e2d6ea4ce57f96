/*
 * Tests the booking module's price and occupancy calculations in PrenotazioniVVM and
 * PrenotazioniProvider: the pre-bill, the per-guest charges built on guest entry with their
 * discounts and supplements, free-room counts, allotment checks, the cancellation method in force,
 * breakfast counts and the stay summary sheet rendered with MigraDoc. Modello builds a view model
 * without its constructor, holding two services (the room, and half board charged per person), a
 * rooms department and a restaurant department, an empty list of calculation components and the
 * booking. Soggiorno, Addebito and Sconto build a stay, a charge and a discount, each starting on
 * arrival, 10 July 2025.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Xml;
using MigraDoc.DocumentObjectModel;
using MigraDoc.DocumentObjectModel.Tables;
using Prenotazioni.DataAccess;
using Prenotazioni.Model;
using Prenotazioni.Stampe;
using Prenotazioni.VVModel;
using Prenotazione = Prenotazioni.Model.Prenotazioni;

namespace Hotel.Tests
{
    public class PrenotazioniTests
    {
        static readonly DateTime Arrivo = new DateTime(2025, 7, 10);
        const int RepartoCamere = 1, RepartoRistorante = 2;

        static readonly Servizi Camera = new Servizi { Id = 10, Codice = "CAM", Descrizione = "Camera", htlTipoServizio = "S" };
        static readonly Servizi Pensione = new Servizi { Id = 11, Codice = "MP", Descrizione = "Mezza pensione", htlTipoServizio = "A", htlswAddebitoPersona = true };

        static PrenotazioniVVM Modello(Prenotazione prenotazione)
        {
            var model = (PrenotazioniVVM)RuntimeHelpers.GetUninitializedObject(typeof(PrenotazioniVVM));
            model.ListaServizi = new ObservableCollection<Servizi> { Camera, Pensione };
            model.ListaRepartiCompleta = new ObservableCollection<Reparti>
            {
                new Reparti { Id = RepartoCamere, TipoProduzione = 1 },
                new Reparti { Id = RepartoRistorante, TipoProduzione = 2 }
            };
            model.ListaComponentiCalcolo = new ObservableCollection<Prenotazionicomponenti>();
            model.ItemCorrente = prenotazione;
            return model;
        }

        static Prenotazionidettaglio Soggiorno(int notti, params Prenotazioniaddebiti[] addebiti) => new Prenotazionidettaglio
        {
            DataArrivo = Arrivo,
            DataPartenza = Arrivo.AddDays(notti),
            ListaCamere = new ObservableCollection<Prenotazionirisorse>(),
            ListaTipologie = new ObservableCollection<Prenotazionitipologie>(),
            ListaAddebiti = new ObservableCollection<Prenotazioniaddebiti>(addebiti),
            ListaSconti = new ObservableCollection<Prenotazionisconti>()
        };

        /// <summary>
        /// Every charge starts on arrival with quantity 1. periodicita defaults to 1, and the entry
        /// test also passes 2 and null.
        /// </summary>
        static Prenotazioniaddebiti Addebito(Servizi servizio, int reparto, decimal valore, string tipo, byte? periodicita = 1) => new Prenotazioniaddebiti
        {
            IdServizio = servizio.Id,
            Servizio = servizio,
            IdReparto = reparto,
            DataInizio = Arrivo,
            Periodicita = periodicita,
            TipoAddebito = tipo,
            Quantita = 1,
            Valore = valore,
            Addebito = "C"
        };

        static Prenotazionisconti Sconto(int id, string tipo, decimal valore, int reparto, bool early = false, int? ospite = null) => new Prenotazionisconti
        {
            Sconto = new Scontisupplementi { Id = id, Codice = "S" + id, Tipo = tipo, IdReparto = reparto, swEarly = early, Ospite = (byte?)ospite },
            IdScontiSupplementi = id,
            DataInizio = Arrivo,
            Valore = valore
        };

        [Fact]
        public void Il_preconto_somma_gli_addebiti_di_ogni_ospite_scontati_meno_gli_acconti()
        {
            // Type C is charged to the first guest only, which is why the room counts once for two
            // guests. The discount belongs to the restaurant, so only half board drops to 45. The
            // total is 270 + 300 − 30 = 540.
            var dettaglio = Soggiorno(3, Addebito(Pensione, RepartoRistorante, 50, "P"), Addebito(Camera, RepartoCamere, 100, "C"));
            dettaglio.ListaCamere.Add(new Prenotazionirisorse { NumeroOspiti = 2 });
            dettaglio.ListaSconti.Add(Sconto(1, "P", 10, RepartoRistorante));
            var prenotazione = new Prenotazione
            {
                ListaDettaglio = new ObservableCollection<Prenotazionidettaglio> { dettaglio },
                ListaAcconti = new ObservableCollection<Prenotazioniacconti> { new Prenotazioniacconti { Importo = 30 } }
            };

            // Half board 50 less 10% for two guests over three nights, the room 100 a night once.
            Assert.Equal(2 * 3 * 45m + 3 * 100m - 30m, Modello(prenotazione).Preconto(true));
        }

        [Fact]
        public void L_entrata_degli_ospiti_da_a_ciascuno_gli_addebiti_che_gli_toccano()
        {
            var dettaglio = Soggiorno(4,
                Addebito(Camera, RepartoCamere, 100, "C"),
                Addebito(Camera, RepartoCamere, 20, "2", periodicita: null),
                Addebito(Pensione, RepartoRistorante, 50, "P", periodicita: 2));
            var model = Modello(new Prenotazione { ListaDettaglio = new ObservableCollection<Prenotazionidettaglio> { dettaglio } });

            // Two guests and no period bounds: one calculation component per guest is added, in
            // guest order, each with its own dated charges.
            model.EffettuaEntrataOspiti(dettaglio, 2, null, null, true);

            var primo = model.ListaComponentiCalcolo[0].ListaAddebiti;
            var secondo = model.ListaComponentiCalcolo[1].ListaAddebiti;
            // "C" charges only the first guest, every night; "2" only the second, once; every
            // guest gets the half board every second night.
            Assert.Equal(new[] { Arrivo, Arrivo.AddDays(1), Arrivo.AddDays(2), Arrivo.AddDays(3) }, primo.Where(x => x.Valore == 100).Select(x => x.DataAddebito.Value));
            Assert.Equal(new[] { Arrivo }, secondo.Where(x => x.Valore == 20).Select(x => x.DataAddebito.Value));
            Assert.DoesNotContain(primo, x => x.Valore == 20);
            Assert.DoesNotContain(secondo, x => x.Valore == 100);
            // Periodicita 2 over the nights of the 10th to the 13th falls on the 10th and the
            // 12th.
            Assert.All(new[] { primo, secondo }, l => Assert.Equal(new[] { Arrivo, Arrivo.AddDays(2) }, l.Where(x => x.IdServizi == Pensione.Id).Select(x => x.DataAddebito.Value)));
        }

        [Fact]
        public void L_entrata_degli_ospiti_limitata_a_un_periodo_addebita_solo_i_suoi_giorni()
        {
            var dettaglio = Soggiorno(5, Addebito(Camera, RepartoCamere, 100, "C"));
            var model = Modello(new Prenotazione { ListaDettaglio = new ObservableCollection<Prenotazionidettaglio> { dettaglio } });

            // Both bounds are charged, so a five-night stay limited to the 11th and 12th yields
            // two room charges.
            model.EffettuaEntrataOspiti(dettaglio, 1, Arrivo.AddDays(1), Arrivo.AddDays(2));

            Assert.Equal(new[] { Arrivo.AddDays(1), Arrivo.AddDays(2) }, model.ListaComponentiCalcolo[0].ListaAddebiti.Select(x => x.DataAddebito.Value));
        }

        /// <summary>
        /// Builds one guest, one night and one room charge of the given value with the given
        /// discounts. Single then requires that exactly one charge comes out.
        /// </summary>
        static Addebiti UnicoAddebito(decimal valore, params Prenotazionisconti[] sconti)
        {
            var dettaglio = Soggiorno(1, Addebito(Camera, RepartoCamere, valore, "C"));
            foreach (var sconto in sconti) dettaglio.ListaSconti.Add(sconto);
            var model = Modello(new Prenotazione { ListaDettaglio = new ObservableCollection<Prenotazionidettaglio> { dettaglio } });
            model.EffettuaEntrataOspiti(dettaglio, 1, null, null, true);
            return model.ListaComponentiCalcolo[0].ListaAddebiti.Single();
        }

        [Fact]
        public void Gli_sconti_early_si_applicano_dopo_gli_altri_sul_prezzo_gia_scontato()
        {
            // 100 less 10% is 90, then the early 10 gives 80; in the order given it would be 81.
            var addebito = UnicoAddebito(100, Sconto(1, "I", 10, RepartoCamere, early: true), Sconto(2, "P", 10, RepartoCamere));

            // Sconto is the whole reduction, 100 − 80 = 20, early part included, while ScontoEarly
            // holds the early part alone.
            Assert.Equal(20m, addebito.Sconto);
            Assert.Equal(10m, addebito.ScontoEarly);
        }

        [Fact]
        public void Un_supplemento_alza_il_valore_e_lo_sconto_si_misura_sul_valore_alzato()
        {
            var addebito = UnicoAddebito(100, Sconto(1, "S", 10, RepartoCamere), Sconto(2, "P", 10, RepartoCamere));

            // The supplement goes into Valore, raising 100 to 110, and the 10% off is taken on
            // 110, giving 11 in Sconto.
            Assert.Equal(110m, addebito.Valore);
            Assert.Equal(11m, addebito.Sconto);
        }

        [Fact]
        public void Uno_sconto_di_un_altro_reparto_o_da_un_ospite_successivo_non_si_applica()
        {
            // A restaurant discount on a room charge, and one starting at guest 2 on a one-guest
            // stay, both leave Sconto at 0.
            Assert.Equal(0m, UnicoAddebito(100, Sconto(1, "P", 10, RepartoRistorante)).Sconto);
            Assert.Equal(0m, UnicoAddebito(100, Sconto(1, "P", 10, RepartoCamere, ospite: 2)).Sconto);
        }

        [Fact]
        public void Le_camere_libere_di_una_notte_tolgono_gli_impegni_e_le_chiusure_le_azzerano()
        {
            var camere = new List<(DateTime?, DateTime?)> { (null, null), (null, null), (null, Arrivo.AddDays(1)), (Arrivo.AddDays(2), null) };
            var impegni = new List<(DateTime, DateTime, int)> { (Arrivo, Arrivo.AddDays(1), 1), (Arrivo.AddDays(1), Arrivo.AddDays(3), 2) };
            var chiusure = new List<(DateTime, DateTime)> { (Arrivo.AddDays(3), Arrivo.AddDays(3)) };

            // Gives one count per day from the 10th to the 13th, with the end date excluded. A
            // room counts only within its validity dates, committed rooms are taken off, and a
            // closure sets its day to 0. For example, on the 10th rooms 1 to 3 are valid and one
            // is committed, giving 2.
            var libere = PrenotazioniProvider.ContaCamereLibere(Arrivo, Arrivo.AddDays(4), camere, impegni, chiusure);

            Assert.Equal(new[] { 2, 0, 1, 0 }, libere);
        }

        [Fact]
        public void L_allotment_e_superato_quando_le_camere_usate_passano_quelle_della_stagione_e_delle_modifiche()
        {
            var date = new List<DateAllotment> { new DateAllotment { Data = Arrivo, IdStagione = 1 }, new DateAllotment { Data = Arrivo.AddDays(1), IdStagione = 2 } };
            var tipologie = new[] { (1, new TipologieAllotment { IdTipologia = 5, NumeroCamere = 2, NumeroCamereOrigine = 2 }), (2, new TipologieAllotment { IdTipologia = 5, NumeroCamere = 1, NumeroCamereOrigine = 1 }) }
                .ToLookup(x => x.Item1, x => x.Item2);
            var modifiche = new List<ModificheAllotment> { new ModificheAllotment { Data = Arrivo, IdTipologia = 5, NumeroCamere = 1 } };
            var impegni = new List<(int, DateTime, DateTime, int)> { (5, Arrivo, Arrivo.AddDays(1), 2), (6, Arrivo, Arrivo.AddDays(1), 4) };

            // Here there is one check per allotment date. The 10th allows season 1's 2 rooms plus
            // the change of 1, so 3, and the 11th allows season 2's single room. The type-5
            // commitment counts 2 on both its start and end day, and the four rooms of type 6,
            // which has no allotment, are not counted.
            var controlli = PrenotazioniProvider.CalcolaControlloAllotment(date, tipologie, modifiche, impegni);

            Assert.Equal(new[] { (3, 2), (1, 2) }, controlli.Select(x => (x.NumeroCamere, x.CamereUtilizzate)));
        }

        [Fact]
        public void Il_metodo_in_vigore_e_quello_del_periodo_piu_vicino_che_copre_i_giorni_mancanti()
        {
            var settimana = new Libreria.Model.cancellationpolicymetodi { Descrizione = "50%" };
            var giorno = new Libreria.Model.cancellationpolicymetodi { Descrizione = "100%" };
            var periodi = new[] { (7, settimana), (1, giorno) };

            // A period of n days applies when n or fewer days remain, and the smallest such n
            // wins. So 10 matches none, 7 and 2 match only the seven-day period, and 0 matches
            // both, where the one-day period is chosen.
            Assert.Null(PrenotazioniProvider.MetodoInVigore(periodi, 10));
            Assert.Same(settimana, PrenotazioniProvider.MetodoInVigore(periodi, 7));
            Assert.Same(settimana, PrenotazioniProvider.MetodoInVigore(periodi, 2));
            Assert.Same(giorno, PrenotazioniProvider.MetodoInVigore(periodi, 0));
        }

        [Fact]
        public void Le_colazioni_contano_gli_ospiti_dal_mattino_dopo_l_arrivo_a_quello_della_partenza()
        {
            var otto = new TimeSpan(8, 0, 0);
            var soggiorni = new[] { (otto, Arrivo, Arrivo.AddDays(2), 2), (otto, Arrivo.AddDays(1), Arrivo.AddDays(3), 3), (new TimeSpan(9, 30, 0), Arrivo, Arrivo.AddDays(1), 1) };

            // Breakfast is counted from the morning after arrival up to the departure morning. At
            // 08:00 the pair staying the 10th to the 12th eats on the 11th and 12th, and the trio
            // staying the 11th to the 13th on the 12th and 13th. From the 11th the columns
            // therefore read 2, 5 and 3, and Giorno04, past the 13th, stays 0. There is one row
            // per time, labelled hh:mm.
            var colazioni = PrenotazioniProvider.ContaColazioni(Arrivo.AddDays(1), Arrivo.AddDays(3), soggiorni);

            Assert.Equal(new[] { "08:00", "09:30" }, colazioni.Select(x => x.DescrizioneOra));
            Assert.Equal(new[] { 2, 5, 3, 0 }, new[] { colazioni[0].Giorno01, colazioni[0].Giorno02, colazioni[0].Giorno03, colazioni[0].Giorno04 });
            Assert.Equal(1, colazioni[1].Giorno01);
        }

        [Fact]
        public void Il_riepilogo_soggiorno_compone_il_foglio_con_i_dati_della_prenotazione()
        {
            var provider = (PrenotazioniProvider)RuntimeHelpers.GetUninitializedObject(typeof(PrenotazioniProvider));
            var dati = new DatiStampaRiepilogoSoggiorno
            {
                CodiceStampa = 1813,
                Progressivo = 42,
                DataPrenotazione = new DateTime(2025, 5, 2),
                Descrizione = "Rossi",
                DataInizio = Arrivo,
                DataFine = Arrivo.AddDays(3),
                Soggiorni = { new SoggiornoRiepilogo { Descrizione = "Doppia", DataArrivo = Arrivo, DataPartenza = Arrivo.AddDays(3), Camere = "101", Ospiti = 2 } },
                Addebiti = { new AddebitoRiepilogo { Servizio = "Mezza pensione", DataInizio = Arrivo, Quantita = 1, Valore = 50.5m } },
                storicoprenotazionihtml = "<p>Creata&nbsp;ieri</p><p><b>Modificata</b></p>"
            };
            var documento = new Document();

            // The sheet is XML text that GestioneStampe.ParseXml turns into the MigraDoc document,
            // taking field values from dati, with the temp folder as the last argument.
            new GestioneStampe().ParseXml(XmlReader.Create(new StringReader(provider.GetFoglioRiepilogoSoggiorno().ToString())), documento, dati, new Reflection(), Path.GetTempPath());

            // Only the first section's top-level elements are searched.
            var elementi = documento.Sections[0].Elements.Cast<DocumentObject>().ToList();
            var testi = elementi.OfType<Paragraph>().Select(Testo).ToList();
            Assert.Contains("Prenotazione n. 42 del " + dati.DataPrenotazione.ToString("d") + " - Rossi", testi);
            // The stored HTML history yields one paragraph per p element; the b formatting is gone
            // from the text and &nbsp; becomes U+00A0.
            Assert.Contains("Creata\u00a0ieri", testi);
            Assert.Contains("Modificata", testi);
            Assert.Contains("Stampa 1813", testi);
            // The last table holds the charges: a header row, then one row per charge. The service
            // name is in the first cell and the value, formatted N2 in the current culture, is in
            // the fifth.
            var addebiti = elementi.OfType<Table>().Last();
            Assert.Equal(2, addebiti.Rows.Count);
            Assert.Equal("Mezza pensione", Testo((Paragraph)addebiti.Rows[1].Cells[0].Elements[0]));
            Assert.Equal(50.5m.ToString("N2"), Testo((Paragraph)addebiti.Rows[1].Cells[4].Elements[0]));
        }

        /// <summary>
        /// Joins only the direct Text elements of a paragraph; text nested inside other elements is
        /// not read.
        /// </summary>
        static string Testo(Paragraph paragrafo) => string.Concat(paragrafo.Elements.OfType<MigraDoc.DocumentObjectModel.Text>().Select(x => x.Content));
    }
}
