using System.Collections.Generic;
using System.Linq;
using System.Xml.Serialization;
using System.IO;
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

namespace StatisticaVociCedolino.DataAccess
{
    public class StatisticaVociCedolinoProvider : ZENRELORModel
    {
        private ObservableCollection<Model.Vocipaga> ListaVoci;

        public StatisticaVociCedolinoProvider() : base()
        {
            ListaVoci = new ObservableCollection<Model.Vocipaga>();
            using (var DNROC = new LibreriaDBContext())
            {
                // Standard items are those with neither an automatic type nor a contract; they are
                // loaded once here and reused by every CaricaVoci call.
                var lista = from z in DNROC.vocipaga
                            where z.TipoVoceAutomatica == null && z.IdContratto == null  
                            select z;

                foreach (vocipaga record in lista)
                {
                    Model.Vocipaga nuovovocipaga = new();
                    GestioneDB.CopiaProprieta(record, nuovovocipaga);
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
                    // The list is created before copying so it exists even for an activity with no
                    // contracts.
                    item.ListaContratti = new ObservableCollection<int>();
                    GestioneDB.CopiaProprieta(record, item);
                    foreach (var attcontr in record.aziendeattivitacontratti)
                        item.ListaContratti.Add(attcontr.IdContratto);
                    lista.Add(item);
                }
            }
            return lista;
        }

        public ObservableCollection<Model.Vocipaga> CaricaVoci(Model.StatisticaVociCedolino statisticavocicedolino)
        {
            ObservableCollection<Model.Vocipaga> lista = new();
            using (var DNROC = new LibreriaDBContext())
            {
                // With no automatic item type, the list is the standard items followed by the
                // items of each contract linked to the selected activity; an item type code
                // restricts the list to that automatic type only.
                if (statisticavocicedolino.TipoVoce.Codice == null)
                {
                    foreach (var record in ListaVoci)
                        lista.Add(record);
                    foreach (var recordattcontr in statisticavocicedolino.Attivita.ListaContratti)
                    {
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

        public ObservableCollection<Model.StatisticaVociCedolinoStampa> CaricaStatisticaVociCedolinoStampa(Model.StatisticaVociCedolino statisticavocicedolino, StatisticaVociCedolinoVVM model)
        {
            var lista = new ObservableCollection<Model.StatisticaVociCedolinoStampa>();

            using (var DNROC = new LibreriaDBContext())
            {
                // The report runs one query per payslip, so the command timeout is raised to 300
                // seconds.
                DNROC.Database.SetCommandTimeout(300);

                // Months are encoded as year * 100 + month, so with AnnoCorrente 2023 and DalMese
                // 3 the lower bound is 202303; the range therefore never spans two years.
                int mesecompetenzadal = statisticavocicedolino.AnnoCorrente * 100 + statisticavocicedolino.DalMese;
                int mesecompetenzaal = statisticavocicedolino.AnnoCorrente * 100 + statisticavocicedolino.AlMese;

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

                // Cost centre and employee filters act on the materialized list, so the whole
                // activity is loaded first regardless of these filters.
                if (statisticavocicedolino.CentroCosto != null)
                    rlzfr = rlzfr.Where(z => z.IdCentroCosto == statisticavocicedolino.CentroCosto.Id).ToList();

                if (statisticavocicedolino.Dipendente != null)
                    rlzfr = rlzfr.Where(z => z.IdRapportoLavoro == statisticavocicedolino.Dipendente.IdRapportoLavoro).ToList();

                // Ordering is by name unless the print order code is "P", in which case it is by
                // hiring progressive; rows are added to the result in this order.
                var query = rlzfr.OrderBy(z => z.RagionprineVane);
                if (statisticavocicedolino.OrdineStampa.Codice == "P")
                    query = rlzfr.OrderBy(z => z.ProgressivoAssunzione);

                foreach (var recordrlv in query)
                {
                    foreach (var recordcedolino in recordrlv.Cedolini)
                    {
                        // Updated on each payslip so the view model can show which employee is
                        // being processed during the long run.
                        model.Riga = recordrlv.ProgressivoAssunzione.ToString() + " " + recordrlv.RagionprineVane;
                        var query2 = from z in DNROC.cedolinicorpo
                                     where z.IdCedolini == (int?)recordcedolino.IdCedolino
                                     && z.IdVoce == (int?)statisticavocicedolino.Voce.Id
                                     select z;


                        foreach (var itemcorpo in query2)
                        {
                            // One output row per employment relationship: the row is created on
                            // the first matching payslip line and reused for all later ones, so
                            // employees with no line for the chosen item never appear.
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
                            // The per-month column is found by name through reflection, so the
                            // print model must keep properties named Mese01 to Mese12 with a
                            // nullable decimal type, or the cast and SetValue below fail.
                            var pi = item.GetType().GetProperty("Mese" + mesenr.ToString("00"));
                            decimal val = 0;

                            // An unset month is null, so it starts from zero; several payslips of
                            // the same month for one employee add up in the same column.
                            if (pi.GetValue(item, null) != null)
                                val = (decimal)pi.GetValue(item, null);

                            // Only the codes P, D and M add anything; any other code leaves the
                            // row created but with empty months and a zero total.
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
            var lista2 = new ObservableCollection<Model.StatisticaVociCedolinoStampa>(lista);
            return lista2;
        }

        internal void CancellaFormula(Model.Formule formula)
        {
            using (var DNRDB = new LibreriaSystemContext())
            {
                // Id 0 means the layout was never saved, so there is nothing to delete locally or
                // remotely.
                if (formula.Id != 0)
                {
                    var formule = DNRDB.formule.First(x => x.Id == formula.Id);
                    DNRDB.formule.Remove(formule);
                    DNRDB.SaveChanges();

                    // The online copy is removed only when a connection is available; offline,
                    // only the local record goes.
                    if (Varie.VerificaConnessione())
                    {
                        WSAttivazioniSoapClient wsa = EndPoints.CreaIstanzaWSAttivazioni();
                        // LicenzaUso.Value throws if the layout has no licence number.
                        wsa.CancellaDatiFormule(formula.Tipo, formula.Nome, formula.LicenzaUso.Value);
                    }
                }
            }
        }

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

        internal ObservableCollection<Model.Formule> CaricaFormule(string tipo)
        {
            // In debug mode the licence number is forced to 9999, so layouts saved and listed
            // there use that number instead of the real one.
            int licenzauso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            if (InfoGlobali.ModalitaDebug)
                licenzauso = 9999;
            ObservableCollection<Model.Formule> lista = new();
            lista.Clear();
            using (var DNRDB = new LibreriaSystemContext())
            {
                // Layouts with no licence number are shared and shown to every licence, alongside
                // those of the current one.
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
            // Layouts are returned sorted by name.
            var lista2 = new ObservableCollection<Model.Formule>(lista.OrderBy(o => o.Nome));
            return lista2;
        }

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
                memoryStream.Position = 0;
                StreamReader sr = new(memoryStream);
                string testoxml = sr.ReadToEnd();
                sr.Close();
                // The layout is stored as Base64 of the XML text read as ASCII bytes, so any
                // non-ASCII character in the XML is not kept as written.
                string testoxmlbase64 = Convert.ToBase64String(Encoding.ASCII.GetBytes(testoxml));

                Libreria.Model.formule formule = new();
                // A nonzero id updates the existing record, which must exist or First throws; zero
                // creates a new one, added below.
                if (idformula != 0)
                    formule = DNRDB.formule.First(x => x.Id == idformula);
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

                // The online copy is sent only when a connection is available; offline changes
                // stay local.
                if (Varie.VerificaConnessione())
                {
                    WSAttivazioniSoapClient wsa = EndPoints.CreaIstanzaWSAttivazioni();
                    DatiFormule datiformule = new DatiFormule();
                    GestioneDB.CopiaProprieta(formule, datiformule);
                    wsa.PutDatiFormule(datiformule);
                }
            }
        }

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

        public ObservableCollection<Model.Vocipaga> CaricaVociTabulato(string tipovoce, int? idattivita)
        {
            ObservableCollection<Model.Vocipaga> lista = new();
            using (var DNROC = new LibreriaDBContext())
            {
                // Stays null when no activity is given, so only standard items are listed.
                List<int> ListaAssociazioni = null;
                if (string.IsNullOrEmpty(tipovoce))
                {
                    if (idattivita != null)
                    {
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
                        foreach (var idcontratto in ListaAssociazioni)
                            vocifile = vocifile.Concat(DNROC.vocipaga.Where(vocinonstandard => vocinonstandard.IdContratto == idcontratto));
                    }
                    foreach (var record in vocifile.ToList())
                    {
                        Model.Vocipaga item = new();
                        GestioneDB.CopiaProprieta(record, item);
                        // A record without a contract is a standard item; otherwise the contract
                        // description is looked up per record.
                        if (record.IdContratto == null)
                            item.Standard = "S";
                        else
                        {
                            var contratto = DNROC.contratti.FirstOrDefault(z => z.Id == record.IdContratto);
                            item.DescrizioneContratto = contratto.Descrizione;
                        }

                        lista.Add(item);
                    }
                }
                else
                {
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
    }
}
