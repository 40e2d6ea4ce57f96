/*
 * Serves a payslip item statistics screen. It reads companies, activities, cost centres, employees
 * and pay items from the payroll database. It reads, saves and deletes print layouts in the system
 * database, and copies each save or delete to the activation web service when a connection is
 * found. Report rows are built in two ways. CaricaStatisticaVociCedolinoStampa spreads one item
 * over month columns for each employee. CaricaDatiTabulato and CaricaDatiTabulatoSV first flatten
 * every payslip value of a layout through LeggiValoriTabulato, then group it with ComponiCDR or
 * ComponiSV. The only shared state is the list of standard items, which the constructor fills;
 * every method opens and disposes its own context.
 */
using System.Collections.Generic;
using System.Linq;
using System.Xml.Serialization;
using System.IO;
using System.Globalization;
using System.Collections.ObjectModel;
using System;

using Libreria;
using System.Text;
using System.Security.Cryptography;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaWS.WSAttivazioni;
using StatisticaVociCedolino.VVModel;
using LibreriaWS;
using Libreria.GestioneTabelle;
using System.Linq.Expressions;

namespace StatisticaVociCedolino.DataAccess
{
    public class StatisticaVociCedolinoProvider : ZENRELORModel
    {
        /// <summary>
        /// Standard items, those with no automatic type and no contract, loaded once at
        /// construction. CaricaVoci puts these same instances into its result, so a change to a
        /// returned standard item also changes this cache.
        /// </summary>
        private ObservableCollection<Model.Vocipaga> ListaVoci;

        /// <summary>
        /// Queries the database during construction, so creating the provider already needs a
        /// working payroll database.
        /// </summary>
        public StatisticaVociCedolinoProvider() : base()
        {
            ListaVoci = new ObservableCollection<Model.Vocipaga>();
            using (var DNROC = new LibreriaDBContext())
            {
                var lista = from z in DNROC.vocipaga
                            where z.TipoVoceAutomatica == null && z.IdContratto == null  
                            select z;

                foreach (vocipaga record in lista)
                {
                    Model.Vocipaga nuovovocipaga = new();
                    GestioneDB.CopiaProprieta(record, nuovovocipaga);
                    // "S" marks an item not tied to a contract; CaricaVociTabulato sets the same
                    // mark on the same kind of item.
                    nuovovocipaga.Standard = "S";
                    ListaVoci.Add(nuovovocipaga);
                }
            }
        }
        
        public ObservableCollection<Model.Aziende> CaricaAziende()
        {
            ObservableCollection<Model.Aziende> lista = new();

            using (var DNROC = new LibreriaDBContext())
            {
                // Include brings the linked registry record in with each company, because every
                // field copied below except Id and Codice is read from it.
                var query = from p in DNROC.aziende
                            .Include(e => e.anagrafica)
                            select p;

                foreach (var record in query)
                {
                    Model.Aziende item = new();
                    item.Id = (int)record.Id;
                    item.Codice = record.Codice;
                    item.RagionprineVane = record.anagrafica.RagionprineVane;
                    item.CodiceFiscale = record.anagrafica.CodiceFiscale;
                    item.PartitaIva = record.anagrafica.PartitaIva;
                    // An empty internal description falls back to the company name, so
                    // DescrizioneInterna is always filled when RagionprineVane is.
                    if (string.IsNullOrEmpty(record.anagrafica.DescrizioneInterna))
                        item.DescrizioneInterna = record.anagrafica.RagionprineVane;
                    else
                        item.DescrizioneInterna = record.anagrafica.DescrizioneInterna;
                    item.IdAnagrafica = record.anagrafica.Id;
                    lista.Add(item);
                }
            }
            return lista;
        }

        /// <summary>
        /// Activities of one company, each carrying the ids of its linked contracts in
        /// ListaContratti; CaricaVoci uses those ids to add the contract-specific items.
        /// </summary>
        public ObservableCollection<Model.Aziendeattivita> CaricaAttivita(int codiceazienda)
        {
            ObservableCollection<Model.Aziendeattivita> lista = new();

            using (var DNROC = new LibreriaDBContext())
            {
                var query = DNROC.aziendeattivita
                    .Where(x => x.IdAziende == codiceazienda)
                    .Include(x => x.aziendeattivitacontratti);

                foreach (var record in query)
                {
                    Model.Aziendeattivita item = new();
                    // The list is created before the contract ids are appended, so an activity
                    // with no linked contracts still gets an empty list.
                    item.ListaContratti = new ObservableCollection<int>();
                    GestioneDB.CopiaProprieta(record, item);
                    foreach (var attcontr in record.aziendeattivitacontratti)
                        item.ListaContratti.Add(attcontr.IdContratto);
                    lista.Add(item);
                }
            }
            return lista;
        }

        /// <summary>
        /// With no item type code, the result is the cached standard items followed by the items of
        /// each contract of the chosen activity, in ListaContratti order; e.g. contracts [3, 7]
        /// give standard items, then contract 3's, then contract 7's. With a code, only items whose
        /// automatic type equals it are returned. TipoVoce must not be null, and Attivita is read
        /// only in the first case.
        /// </summary>
        public ObservableCollection<Model.Vocipaga> CaricaVoci(Model.StatisticaVociCedolino statisticavocicedolino)
        {
            ObservableCollection<Model.Vocipaga> lista = new();
            using (var DNROC = new LibreriaDBContext())
            {
                if (statisticavocicedolino.TipoVoce.Codice == null)
                {
                    foreach (var record in ListaVoci)
                        lista.Add(record);
                    foreach (var recordattcontr in statisticavocicedolino.Attivita.ListaContratti)
                    {
                        // One query per contract; Include loads the contract so its description
                        // can be copied onto each item.
                        var query = DNROC.vocipaga
                        .Where(z => z.IdContratto == recordattcontr)
                        .Include(z => z.contratti);

                        foreach (var record in query)
                        {
                            Model.Vocipaga item = new();
                            GestioneDB.CopiaProprieta(record, item);
                            item.DescrizioneContratto = record.contratti.Descrizione;
                            lista.Add(item);
                        }
                    }
                }
                else
                {
                    // Items found by automatic type get neither the Standard mark nor a contract
                    // description.
                    foreach (var record in DNROC.vocipaga.Where(z => z.TipoVoceAutomatica == statisticavocicedolino.TipoVoce.Codice))
                    {
                        Model.Vocipaga item = new();
                        GestioneDB.CopiaProprieta(record, item);
                        lista.Add(item);
                    }
                }
            }
            return lista;
        }

        /// <summary>
        /// Builds one row per employment relation holding the chosen item's amounts in the month
        /// properties and their sum in Totali. While reading, model.Riga is set to the matricola
        /// and name of the employee being processed, once per payslip.
        /// </summary>
        public ObservableCollection<Model.StatisticaVociCedolinoStampa> CaricaStatisticaVociCedolinoStampa(Model.StatisticaVociCedolino statisticavocicedolino, StatisticaVociCedolinoVVM model)
        {
            var lista = new ObservableCollection<Model.StatisticaVociCedolinoStampa>();

            using (var DNROC = new LibreriaDBContext())
            {
                // Allows 300 seconds per command for the joins and the per-payslip queries below.
                DNROC.Database.SetCommandTimeout(300);

                // Months are encoded as year * 100 + month, the same form as MeseCompetenza; e.g.
                // year 2023, months 3 to 5 give the range 202303 to 202305.
                int mesecompetenzadal = statisticavocicedolino.AnnoCorrente * 100 + statisticavocicedolino.DalMese;
                int mesecompetenzaal = statisticavocicedolino.AnnoCorrente * 100 + statisticavocicedolino.AlMese;

                // Pairs each variant of the chosen activity with its relation and the payslips in
                // the range. A relation with several variants in the activity appears once per
                // variant; the rows are merged later by IdRapportoLavoro.
                var rlzfr = (from Trlv in DNROC.rapportilavorovarianti
                             join Trl in DNROC.rapportilavoro on Trlv.IdRapportoLavoro equals Trl.Id
                             where Trlv.IdAziendeAttivita == statisticavocicedolino.Attivita.Id
                             select new
                             {
                                 IdRapportoLavoro = Trl.Id,
                                 IdCentroCosto = Trlv.IdCentroCosto,
                                 ProgressivoAssunzione = Trl.ProgressivoAssunzione,
                                 RagionprineVane = Trl.anagrafica.RagionprineVane,
                                 Cedolini = from cedolini in Trlv.cedolini
                                            join cedolinitipi in DNROC.cedolinitipi on cedolini.IdCedoliniTipi equals cedolinitipi.Id
                                            where cedolinitipi.MeseCompetenza >= mesecompetenzadal && cedolinitipi.MeseCompetenza <= mesecompetenzaal
                                            select new
                                            {
                                                IdCedolino = cedolini.Id,
                                                cedolinitipi.MeseCompetenza
                                            }
                             })
                             .Where(z => z.Cedolini.Count() != 0)
                             .ToList();

                if (statisticavocicedolino.CentroCosto != null)
                    rlzfr = rlzfr.Where(z => z.IdCentroCosto == statisticavocicedolino.CentroCosto.Id).ToList();

                if (statisticavocicedolino.Dipendente != null)
                    rlzfr = rlzfr.Where(z => z.IdRapportoLavoro == statisticavocicedolino.Dipendente.IdRapportoLavoro).ToList();

                // Default order is by name; OrdineStampa code "P" orders by hiring progressive
                // instead. OrdineStampa must be set.
                var query = rlzfr.OrderBy(z => z.RagionprineVane);
                if (statisticavocicedolino.OrdineStampa.Codice == "P")
                    query = rlzfr.OrderBy(z => z.ProgressivoAssunzione);

                foreach (var recordrlv in query)
                {
                    foreach (var recordcedolino in recordrlv.Cedolini)
                    {
                        model.Riga = recordrlv.ProgressivoAssunzione.ToString() + " " + recordrlv.RagionprineVane;
                        // One query per payslip for the rows of the chosen item; Voce must be set.
                        var query2 = from z in DNROC.cedolinicorpo
                                     where z.IdCedolini == (int?)recordcedolino.IdCedolino
                                     && z.IdVoce == (int?)statisticavocicedolino.Voce.Id
                                     select z;


                        foreach (var itemcorpo in query2)
                        {
                            // Looks up the row already built for this relation. Rows therefore
                            // appear in the order their relation is first met, which follows the
                            // print order.
                            var item = lista.FirstOrDefault(z => z.IdRapportoLavoro == recordrlv.IdRapportoLavoro);

                            if (item == null)
                            {
                                item = new Model.StatisticaVociCedolinoStampa();
                                item.IdRapportoLavoro = recordrlv.IdRapportoLavoro;
                                item.Matricola = recordrlv.ProgressivoAssunzione;
                                item.RagionprineVane = recordrlv.RagionprineVane;
                                item.Totali = 0;
                                lista.Add(item);
                            }

                            // Subtracting year * 100 turns the encoded month back into bridator number,
                            // e.g. 202307 - 202300 = 7, which selects the property "Mese07". A
                            // month outside 1..12, or a year different from AnnoCorrente, yields a
                            // name with no property and pi is null.
                            var mesenr = recordcedolino.MeseCompetenza - statisticavocicedolino.AnnoCorrente * 100;
                            var pi = item.GetType().GetProperty("Mese" + mesenr.ToString("00"));
                            decimal val = 0;

                            // A month not yet filled starts from 0, so repeated rows of the same
                            // month add up.
                            if (pi.GetValue(item, null) != null)
                                val = (decimal)pi.GetValue(item, null);

                            // P adds the product, D the base figure and M the multiplier. Any
                            // other code leaves months and total untouched, but the row created
                            // above stays in the list with Totali 0.
                            switch (statisticavocicedolino.TipoValore.Codice)
                            {
                                case "P":
                                    pi.SetValue(item, itemcorpo.Prodotto + val, null);
                                    item.Totali = (item.Totali + itemcorpo.Prodotto);
                                    break;
                                case "D":
                                    pi.SetValue(item, itemcorpo.DatoBase + val, null);
                                    item.Totali = (item.Totali + itemcorpo.DatoBase);
                                    break;
                                case "M":
                                    pi.SetValue(item, itemcorpo.Moltiplicatore + val, null);
                                    item.Totali = (item.Totali + itemcorpo.Moltiplicatore);
                                    break;
                            }
                        }
                    }
                }
            }
            // Returned as a new collection holding the same row objects.
            var lista2 = new ObservableCollection<Model.StatisticaVociCedolinoStampa>(lista);
            return lista2;
        }

        /// <summary>
        /// Deletes a saved layout. Id 0 means it was never saved, so nothing happens. After the
        /// local delete, the web service is asked to delete the copy with the same type, name and
        /// licence when a connection is found, which requires LicenzaUso to have a value.
        /// </summary>
        internal void CancellaFormula(Model.Formule formula)
        {
            using (var DNRDB = new LibreriaSystemContext())
            {
                if (formula.Id != 0)
                {
                    // First throws InvalidOperationException when no stored formula has this Id.
                    var formule = DNRDB.formule.First(x => x.Id == formula.Id);
                    DNRDB.formule.Remove(formule);
                    DNRDB.SaveChanges();

                    if (Varie.VerificaConnessione())
                    {
                        WSAttivazioniSoapClient wsa = EndPoints.CreaIstanzaWSAttivazioni();
                        wsa.CancellaDatiFormule(formula.Tipo, formula.Nome, formula.LicenzaUso.Value);
                    }
                }
            }
        }

        /// <summary>
        /// Builds the item's label as automatic type, code and " - " description, or an empty
        /// string when the id is not found. E.g. no automatic type, code 125 and description
        /// "Bonus" give "125 - Bonus". The "####" format prints no leading zeros, and a code of 0
        /// prints nothing.
        /// </summary>
        internal string DescrizioneVoce(int id)
        {
            string desc = string.Empty;
            using (var DNROC = new LibreriaDBContext())
            {
                var averecord = DNROC.vocipaga.FirstOrDefault(x => x.Id == id);
                if (averecord != null)
                    desc = averecord.TipoVoceAutomatica + averecord.Codice.ToString("####") + " - " + averecord.Descrizione;
            }
            return desc;
        }

        /// <summary>
        /// Formulas of the given type visible to the current licence: those with no licence or
        /// exactly this licence number. In debug mode the licence number used is 9999.
        /// </summary>
        internal ObservableCollection<Model.Formule> CaricaFormule(string tipo)
        {
            int licenzauso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            if (InfoGlobali.ModalitaDebug)
                licenzauso = 9999;
            ObservableCollection<Model.Formule> lista = new();
            lista.Clear();
            using (var DNRDB = new LibreriaSystemContext())
            {
                var aveformule = from x in DNRDB.formule
                                 where x.Tipo == tipo && (x.LicenzaUso == null || x.LicenzaUso == licenzauso)
                                 select x;

                foreach (var formule in aveformule)
                {
                    Model.Formule nuovaformula = new();
                    GestioneDB.CopiaProprieta(formule, nuovaformula);
                    lista.Add(nuovaformula);
                }
            }
            // Sorting by name is done in memory on the copied formulas.
            var lista2 = new ObservableCollection<Model.Formule>(lista.OrderBy(o => o.Nome));
            return lista2;
        }

        /// <summary>
        /// Saves a layout as a formula record. Id 0 inserts a new one, any other Id overwrites that
        /// record, and First throws if it no longer exists. The layout is stored as XML text
        /// encoded in Base64. The record is then copied to the web service when a connection is
        /// found.
        /// </summary>
        internal void AggiornaTabulato(int idformula, Model.Tabulato tabulatoCorrente)
        {
            int licenzauso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            if (InfoGlobali.ModalitaDebug)
                licenzauso = 9999;
            using (var DNRDB = new LibreriaSystemContext())
            {
                XmlSerializer xs;
                xs = new XmlSerializer(typeof(Model.Tabulato));
                MemoryStream memoryStream = new();
                xs.Serialize(memoryStream, tabulatoCorrente);
                // The stream must be rewound after serializing; without this ReadToEnd would start
                // at the end and return an empty string.
                memoryStream.Position = 0;
                StreamReader sr = new(memoryStream);
                string testoxml = sr.ReadToEnd();
                sr.Close();
                string testoxmlbase64 = Convert.ToBase64String(Encoding.ASCII.GetBytes(testoxml));

                Libreria.Model.formule formule = new();
                if (idformula != 0)
                    formule = DNRDB.formule.First(x => x.Id == idformula);
                // These fields replace the stored ones even on update, so saving also reassigns
                // the formula to the current licence and stamps the current time.
                formule.Tipo = tabulatoCorrente.Tipo;
                formule.LicenzaUso = licenzauso;
                formule.Nome = tabulatoCorrente.Nome;
                formule.FileAllegato = testoxmlbase64;
                formule.Data = DateTime.Now;

                if (idformula == 0)
                    DNRDB.formule.Add(formule);

                // Saving first gives a new record bridator Id before the data is copied for the online
                // service.
                DNRDB.SaveChanges();

                if (Varie.VerificaConnessione())
                {
                    WSAttivazioniSoapClient wsa = EndPoints.CreaIstanzaWSAttivazioni();
                    DatiFormule datiformule = new DatiFormule();
                    // The web service copy is taken from the saved record, so it carries the
                    // values written above.
                    GestioneDB.CopiaProprieta(formule, datiformule);
                    wsa.PutDatiFormule(datiformule);
                }
            }
        }

        /// <summary>
        /// Cost centres as Id and description pairs, sorted by description.
        /// </summary>
        public ObservableCollection<Tabelle> CaricaCentriCosto()
        {
            ObservableCollection<Tabelle> lista = new();
            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var record in DNROC.centricosto.OrderBy(x => x.Descrizione))
                    lista.Add(new Tabelle { Id = record.Id, Descrizione = record.Descrizione });
            }
            return lista;
        }

        /// <summary>
        /// Items for a layout. With no type, it returns the standard items plus, when an activity
        /// is given, the items of every contract linked to it; a null activity gives only standard
        /// items. With a type, it returns only items of that automatic type.
        /// </summary>
        public ObservableCollection<Model.Vocipaga> CaricaVociTabulato(string tipovoce, int? idattivita)
        {
            ObservableCollection<Model.Vocipaga> lista = new();
            using (var DNROC = new LibreriaDBContext())
            {
                List<int> ListaAssociazioni = null;
                if (string.IsNullOrEmpty(tipovoce))
                {
                    if (idattivita != null)
                    {
                        // Joins the activity to its contract links to get the ids of the contracts
                        // linked to it.
                        ListaAssociazioni = DNROC.aziendeattivita
                                        .Join(DNROC.aziendeattivitacontratti,
                                        attivita => attivita.Id,
                                        attivitacontratti => attivitacontratti.IdAttivita,
                                        (attivita, attivitacontratti) => new { attivita, attivitacontratti })
                                        .Where(x => x.attivita.Id == idattivita)
                                        .Select(x => x.attivitacontratti.IdContratto)
                                        .ToList();
                    }

                    IQueryable<vocipaga> vocifile = DNROC.vocipaga
                        .Where(voci => voci.IdContratto == null && voci.TipoVoceAutomatica == null);
                    if (ListaAssociazioni != null)
                    {
                        // Each Concat extends the same query, so the database is queried once at
                        // ToList. Concat keeps duplicates, so a contract linked twice yields its
                        // items twice.
                        foreach (var idcontratto in ListaAssociazioni)
                            vocifile = vocifile.Concat(DNROC.vocipaga.Where(vocinonstandard => vocinonstandard.IdContratto == idcontratto));
                    }
                    foreach (var record in vocifile.ToList())
                    {
                        Model.Vocipaga item = new();
                        GestioneDB.CopiaProprieta(record, item);
                        if (record.IdContratto == null)
                            item.Standard = "S";
                        else
                        {
                            // One lookup per contract item to copy the contract's description.
                            var contratto = DNROC.contratti.FirstOrDefault(z => z.Id == record.IdContratto);
                            item.DescrizioneContratto = contratto.Descrizione;
                        }

                        lista.Add(item);
                    }
                }
                else
                {
                    // As in CaricaVoci, items found by type get no Standard mark or contract
                    // description.
                    foreach (var record in DNROC.vocipaga.Where(z => z.TipoVoceAutomatica == tipovoce))
                    {
                        Model.Vocipaga item = new();
                        GestioneDB.CopiaProprieta(record, item);
                        lista.Add(item);
                    }
                }
            }
            return lista;
        }
        /// <summary>
        /// Employees of an activity on a given date, ordered by name. A relation with more than one
        /// variant in force on that date appears once per variant.
        /// </summary>
        public ObservableCollection<Model.Dipendenti> CaricaDipendenti(int idattivita, DateTime periodo)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // The employees of the activity whose variant is in force on the given day.
                var query = from Trlv in DNROC.rapportilavorovarianti
                            join Trl in DNROC.rapportilavoro on Trlv.IdRapportoLavoro equals Trl.Id
                            where Trlv.IdAziendeAttivita == idattivita && Trlv.Decorrenza <= periodo
                            && (Trlv.DataFine == null || Trlv.DataFine >= periodo)
                            orderby Trl.anagrafica.RagionprineVane
                            select new Model.Dipendenti
                            {
                                IdRapportoLavoro = Trl.Id,
                                IdRapportoLavoroVarianti = Trlv.Id,
                                Progressivo = Trl.ProgressivoAssunzione,
                                Nominativo = Trl.anagrafica.RagionprineVane
                            };
                // ToList runs the query while the context is still open; the collection is built
                // from that finished list.
                return new ObservableCollection<Model.Dipendenti>(query.ToList());
            }
        }

        /// <summary>
        /// One value of a layout line on one payslip: the employee, the month (1 to 12), the line
        /// and, for the all-items line, the item it comes from.
        /// </summary>
        internal class ValoreTabulato
        {
            public int IdRapportoLavoro;
            public int? Matricola;
            public string RagionprineVane;
            /// <summary>
            /// Month number 1 to 12, derived as MeseCompetenza minus year * 100.
            /// </summary>
            public int Mese;
            /// <summary>
            /// The layout line the value belongs to; its Ordine picks the row in ComponiCDR and the
            /// column in ComponiSV.
            /// </summary>
            public Model.TabulatoDettaglio Dettaglio;
            public int IdRef;
            public string DescrizioneVoce;
            /// <summary>
            /// Null means no amount; the row is still created when grouping, but nothing is added
            /// to it.
            /// </summary>
            public decimal? Valore;
        }

        /// <summary>
        /// Reads the layout values once and groups them into summary payslip rows.
        /// </summary>
        public ObservableCollection<Model.DatiStampaTabulato> CaricaDatiTabulato(Model.StatisticaVociCedolino statisticavocicedolino, ObservableCollection<Model.Segnalibri> segnalibri, string tipostampa, Model.Tabulato tabulato)
        {
            return ComponiCDR(LeggiValoriTabulato(statisticavocicedolino, segnalibri, tabulato));
        }

        /// <summary>
        /// Reads the layout values once and groups them into item statistics rows, per month or per
        /// whole period according to tipostampa.
        /// </summary>
        public ObservableCollection<Model.DatiStampaTabulatoSV> CaricaDatiTabulatoSV(Model.StatisticaVociCedolino statisticavocicedolino, ObservableCollection<Model.Segnalibri> segnalibri, string tipostampa, Model.Tabulato tabulato)
        {
            return ComponiSV(LeggiValoriTabulato(statisticavocicedolino, segnalibri, tabulato), tipostampa);
        }

        /// <summary>
        /// The amount of a payslip line for the value type: P product, D base figure, M
        /// multiplier; any other code gives nothing.
        /// </summary>
        internal static decimal? ValoreVoce(cedolinicorpo riga, string tipovalore)
        {
            switch (tipovalore)
            {
                case "P": return riga.Prodotto;
                case "D": return riga.DatoBase;
                case "M": return riga.Moltiplicatore;
            }
            return null;
        }

        /// <summary>
        /// The bookmark's field read from a row of its table, as an amount; a missing field, a
        /// null or a value that isn't a number gives nothing (a flag counts as 1 or 0).
        /// </summary>
        internal static decimal? ValoreCampo(object riga, string nomecampo)
        {
            // The property lookup ignores case, so a field name "importo" still finds a property
            // named Importo. Only public instance properties match.
            var pi = riga == null || string.IsNullOrEmpty(nomecampo) ? null
                : riga.GetType().GetProperty(nomecampo, System.Reflection.BindingFlags.Public | System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.IgnoreCase);
            object valore = pi?.GetValue(riga);
            if (valore is bool b) return b ? 1 : 0;
            // Strings and dates are rejected even though they convert; e.g. an int 5 gives 5 and a
            // true flag gives 1.
            if (valore == null || valore is string || valore is DateTime || !(valore is IConvertible)) return null;
            // Uses the invariant culture. A double or float outside the decimal range makes
            // Convert.ToDecimal throw OverflowException.
            return Convert.ToDecimal(valore, CultureInfo.InvariantCulture);
        }

        /// <summary>
        /// Reads, for the company (or only the activity), the cost centre and the employee chosen,
        /// every payslip of the month range and the value of each layout line on it, in the print
        /// order (name, or hiring progressive for "P").
        /// </summary>
        List<ValoreTabulato> LeggiValoriTabulato(Model.StatisticaVociCedolino statisticavocicedolino, ObservableCollection<Model.Segnalibri> segnalibri, Model.Tabulato tabulato)
        {
            var valori = new List<ValoreTabulato>();
            // Layout lines are taken in Ordine order, so each payslip's values follow the layout.
            var dettagli = tabulato.TabulatoDettaglio.OrderBy(x => x.Ordine).ToList();
            using (var DNROC = new LibreriaDBContext())
            {
                DNROC.Database.SetCommandTimeout(300);
                int anno = statisticavocicedolino.AnnoCorrente;
                int mesecompetenzadal = anno * 100 + statisticavocicedolino.DalMese;
                int mesecompetenzaal = anno * 100 + statisticavocicedolino.AlMese;
                // Azienda must be set; activity, cost centre and employee are optional, and null
                // means all.
                int idazienda = statisticavocicedolino.Azienda.Id;
                int? idattivita = statisticavocicedolino.Attivita?.Id;
                int? idcentrocosto = statisticavocicedolino.CentroCosto?.Id;
                int? idrapporto = statisticavocicedolino.Dipendente?.IdRapportoLavoro;

                // One query joins payslips, variants, relations and payslip types. Each filter is
                // written as "null or equal", so an unset choice removes itself from the
                // condition.
                var cedolini = (from c in DNROC.cedolini
                                join Trlv in DNROC.rapportilavorovarianti on c.IdRapportoLavoroVarianti equals Trlv.Id
                                join Trl in DNROC.rapportilavoro on Trlv.IdRapportoLavoro equals Trl.Id
                                join ct in DNROC.cedolinitipi on c.IdCedoliniTipi equals ct.Id
                                where Trlv.aziendeattivita.IdAziende == idazienda
                                && (idattivita == null || Trlv.IdAziendeAttivita == idattivita)
                                && (idcentrocosto == null || Trlv.IdCentroCosto == idcentrocosto)
                                && (idrapporto == null || Trl.Id == idrapporto)
                                && ct.MeseCompetenza >= mesecompetenzadal && ct.MeseCompetenza <= mesecompetenzaal
                                select new
                                {
                                    IdCedolino = c.Id,
                                    IdRapportoLavoro = Trl.Id,
                                    Trl.ProgressivoAssunzione,
                                    Trl.anagrafica.RagionprineVane,
                                    ct.MeseCompetenza
                                }).ToList();
                // Code "P" sorts by hiring progressive, then month. Otherwise the sort is by name,
                // then relation id so that two employees with the same name don't interleave, then
                // month.
                var ordinati = statisticavocicedolino.OrdineStampa?.Codice == "P"
                    ? cedolini.OrderBy(z => z.ProgressivoAssunzione).ThenBy(z => z.MeseCompetenza)
                    : cedolini.OrderBy(z => z.RagionprineVane).ThenBy(z => z.IdRapportoLavoro).ThenBy(z => z.MeseCompetenza);

                // Caches item labels for the whole report, so DescrizioneVoce, which opens its own
                // context, runs once per item rather than once per payslip row.
                var descrizioni = new Dictionary<int, string>();
                foreach (var ced in ordinati)
                {
                    // Payslip rows are loaded at most once per payslip, and only if some item line
                    // needs them.
                    List<cedolinicorpo> corpo = null;
                    foreach (var dett in dettagli)
                    {
                        var valore = new ValoreTabulato
                        {
                            IdRapportoLavoro = ced.IdRapportoLavoro,
                            Matricola = ced.ProgressivoAssunzione,
                            RagionprineVane = ced.RagionprineVane,
                            Mese = ced.MeseCompetenza - anno * 100,
                            Dettaglio = dett,
                            IdRef = dett.IdRef
                        };
                        // Bookmark lines (Tipo "S") take the sum of the bookmark's field over its
                        // table. A bookmark id not found in segnalibri produces no value at all.
                        if (dett.Tipo == "S")
                        {
                            var segnalibro = segnalibri.FirstOrDefault(x => x.Id == dett.IdRef);
                            if (segnalibro == null) continue;
                            valore.DescrizioneVoce = segnalibro.Codice;
                            valore.Valore = SommaCampo(DNROC, segnalibro, ced.IdCedolino);
                            // A bookmark value is added even when it is null, so its row still
                            // appears.
                            valori.Add(valore);
                            continue;
                        }
                        corpo ??= DNROC.cedolinicorpo.Where(z => z.IdCedolini == ced.IdCedolino).ToList();
                        // IdRef 0 stands for every item of the payslip, each on its own row.
                        foreach (var riga in corpo.Where(z => dett.IdRef == 0 || z.IdVoce == dett.IdRef))
                        {
                            if (!descrizioni.ContainsKey(riga.IdVoce)) descrizioni[riga.IdVoce] = DescrizioneVoce(riga.IdVoce);
                            // Only matching payslip rows produce values. An item line whose item
                            // is not on this payslip adds nothing, and the prepared value is
                            // dropped.
                            valori.Add(new ValoreTabulato
                            {
                                IdRapportoLavoro = valore.IdRapportoLavoro,
                                Matricola = valore.Matricola,
                                RagionprineVane = valore.RagionprineVane,
                                Mese = valore.Mese,
                                Dettaglio = dett,
                                IdRef = riga.IdVoce,
                                DescrizioneVoce = descrizioni[riga.IdVoce],
                                Valore = ValoreVoce(riga, dett.TipoValore ?? "P")
                            });
                        }
                    }
                }
            }
            return valori;
        }

        /// <summary>
        /// The bookmark's field summed over the payslip's rows of its table (the payslip itself
        /// for "cedolini", the rows with its IdCedolini for the others); null where the table is
        /// not in the model or has no such row.
        /// </summary>
        static decimal? SommaCampo(LibreriaDBContext DNROC, Model.Segnalibri segnalibro, int idcedolino)
        {
            // Finds the model entity whose class name matches the bookmark's table name, ignoring
            // case; e.g. "CEDOLINICORPO" finds cedolinicorpo.
            var tipo = DNROC.Model.GetEntityTypes().Select(e => e.ClrType)
                .FirstOrDefault(t => string.Equals(t.Name, segnalibro.NomeTabella, StringComparison.OrdinalIgnoreCase));
            // The payslip table is filtered on its own Id, and every other table on its IdCedolini
            // link.
            string chiave = tipo == typeof(cedolini) ? "Id" : "IdCedolini";
            if (tipo == null || tipo.GetProperty(chiave) == null) return null;
            // Builds x => x.Key == idcedolino and applies Queryable.Where to DbContext.Set of the
            // found type. The table is only known at run time, and this way the filter still runs
            // in the database.
            var x = Expression.Parameter(tipo, "x");
            var filtro = Expression.Lambda(Expression.Equal(Expression.Property(x, chiave), Expression.Constant(idcedolino)), x);
            var set = (IQueryable)typeof(DbContext).GetMethod("Set", Type.EmptyTypes).MakeGenericMethod(tipo).Invoke(DNROC, null);
            var righe = set.Provider.CreateQuery(Expression.Call(typeof(Queryable), "Where", new[] { tipo }, set.Expression, Expression.Quote(filtro)));
            decimal? somma = null;
            foreach (var riga in righe)
            {
                var v = ValoreCampo(riga, segnalibro.NomeCampo);
                // Null fields are skipped and the sum stays null until a value is found; e.g. rows
                // with 10, null and 5 give 15, and rows that are all null give null.
                if (v != null) somma = (somma ?? 0) + v;
            }
            return somma;
        }

        /// <summary>
        /// The summary payslip: one row per employee and layout line (and item, for the all-items
        /// line), the values in the columns of their months and in the total.
        /// </summary>
        internal static ObservableCollection<Model.DatiStampaTabulato> ComponiCDR(List<ValoreTabulato> valori)
        {
            var lista = new ObservableCollection<Model.DatiStampaTabulato>();
            foreach (var v in valori)
            {
                // A row is keyed by relation, layout line and IdRef, so the all-items line gives
                // one row per item, while other lines give one row each.
                var item = lista.FirstOrDefault(z => z.IdRapportoLavoro == v.IdRapportoLavoro && z.Ordine == v.Dettaglio.Ordine && z.IdRef == v.IdRef);
                // The row is created before the null check, so a line with only null values still
                // prints, with empty months and a total of 0.
                if (item == null)
                {
                    item = new Model.DatiStampaTabulato
                    {
                        IdRapportoLavoro = v.IdRapportoLavoro,
                        Matricola = v.Matricola,
                        RagionprineVane = v.RagionprineVane,
                        Ordine = v.Dettaglio.Ordine,
                        Tipo = v.Dettaglio.Tipo,
                        IdRef = v.IdRef,
                        DescrizioneVoce = v.DescrizioneVoce,
                        Totali = 0
                    };
                    lista.Add(item);
                }
                if (v.Valore == null) continue;
                // A month outside 1 to 12 finds no property and is skipped, so it is also left out
                // of the total.
                var pi = item.GetType().GetProperty("Mese" + v.Mese.ToString("00"));
                if (pi == null) continue;
                // Adds to what the month already holds; e.g. 100 already present plus 25 gives
                // 125.
                pi.SetValue(item, ((decimal?)pi.GetValue(item) ?? 0) + v.Valore);
                item.Totali += v.Valore;
            }
            // Each employee's rows stay together, in the print order, by layout line and item.
            var dipendenti = lista.Select(z => z.IdRapportoLavoro).Distinct().ToList();
            // IndexOf gives each employee's position of first appearance. E.g. relations first met
            // in the order 12, then 5, get 0 and 1, so all rows of 12 come before those of 5.
            return new ObservableCollection<Model.DatiStampaTabulato>(lista.OrderBy(z => dipendenti.IndexOf(z.IdRapportoLavoro)).ThenBy(z => z.Ordine).ThenBy(z => z.IdRef));
        }

        /// <summary>
        /// The item statistics: one row per employee and month ("SVM"), or per employee with month
        /// 0 for the whole period ("SVT"); the layout line of Ordine NN fills ColonnaNN (1 to 20).
        /// </summary>
        internal static ObservableCollection<Model.DatiStampaTabulatoSV> ComponiSV(List<ValoreTabulato> valori, string tipostampa)
        {
            var lista = new ObservableCollection<Model.DatiStampaTabulatoSV>();
            foreach (var v in valori)
            {
                // "SVT" folds every month into month 0, giving one row per employee for the whole
                // period. Any other value keeps one row per employee and month.
                int mese = tipostampa == "SVT" ? 0 : v.Mese;
                var item = lista.FirstOrDefault(z => z.IdRapportoLavoro == v.IdRapportoLavoro && z.Mese == mese);
                if (item == null)
                {
                    item = new Model.DatiStampaTabulatoSV { IdRapportoLavoro = v.IdRapportoLavoro, Matricola = v.Matricola, RagionprineVane = v.RagionprineVane, Mese = mese };
                    lista.Add(item);
                }
                // Ordine 1 to 20 selects the column of the same number, e.g. Ordine 3 fills
                // Colonna03. A line with any other Ordine still creates the row, but fills no
                // column.
                var pi = v.Dettaglio.Ordine >= 1 && v.Dettaglio.Ordine <= 20 ? item.GetType().GetProperty("Colonna" + v.Dettaglio.Ordine.ToString("00")) : null;
                if (pi == null || v.Valore == null) continue;
                // Rows here aren't keyed by item, so every item of the all-items line is summed
                // into that line's single column.
                pi.SetValue(item, ((decimal?)pi.GetValue(item) ?? 0) + v.Valore);
            }
            // Rows keep the order in which their employee and month were first met, which follows
            // the print order of LeggiValoriTabulato.
            return lista;
        }
    }
}
