/*
 * Loads lookup lists for the employment-relationship screens and performs small reads and writes
 * of payslip and work-place data. The constructor fills most cached lists once: address types from
 * GestoreTabelle, cost centres, three fixed pay types, companies, pension funds, unions and CAAF
 * entries from LibreriaDBContext, and bank codes from LibreriaFilesContext. The getters either
 * return a cached list or open a fresh LibreriaDBContext and build a new collection on each call.
 * The write methods also open their own context and save through Libreria.GestioneDB.Salvadati, so
 * no context outlives a single method. GetContratti reads contract objects from the cached
 * listaContratti rather than from the database.
 */
using Libreria.DataContext;
using System.Data;
using System.Windows;
using System.Xml.Linq;
using RapportiLavoro.DataAccess;
using Libreria;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using RapportiLavoro.Model;
using Libreria.Model;
using Libreria.GestioneTabelle;
using GestioneAnagrafica.DataAccess;
using Unilav.Model;
using Controlli;

namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider
    {
        /// <summary>
        /// Lists cached for the life of the provider. GetTipiIndirizzi returns listaindirizzi
        /// itself rather than a copy, so a caller that edits it changes what every later caller
        /// sees.
        /// </summary>
        private ObservableCollection<Tabelle> listabanche;
        private ObservableCollection<Model.Dipendente> listaDipendenti;
        private ObservableCollection<Model.AziendaAttivita> listaattivitaaziendali;
        private ObservableCollection<Model.Fondo> listafondi;
        private ObservableCollection<Model.Sindacato> listasindacati;
        private ObservableCollection<Model.Elementiretributivi> listaelementiretributivi;
        private ObservableCollection<Model.Contratto> listaContratti;
        private ObservableCollection<Model.ContrattiFerie> listaContrattiFerie;
        private ObservableCollection<Tabelle> listaindirizzi;
        private ObservableCollection<RitenuteEnti> listaritenuteenti;
        private ObservableCollection<Caaf> listacaaf;
        private ObservableCollection<Azienda> listaaziende;
        private ObservableCollection<CentroDiCosto> listacentricosto;
        /// <summary>
        /// Pay types, built in memory with the codes O, G and M and never read from the database.
        /// </summary>
        private ObservableCollection<Tabelle> tipiretribuzione;

        public RapportiLavoroProvider()
        {
            // Each list starts empty. listaindirizzi, listacentricosto and tipiretribuzione are
            // replaced a few lines below, while the others keep these instances and are filled in
            // place.
            this.listabanche = new ObservableCollection<Tabelle>();
            listaDipendenti = new ObservableCollection<Model.Dipendente>();
            listaattivitaaziendali = new ObservableCollection<Model.AziendaAttivita>();
            listafondi = new ObservableCollection<Model.Fondo>();
            listasindacati = new ObservableCollection<Model.Sindacato>();
            listaelementiretributivi = new ObservableCollection<Model.Elementiretributivi>();
            listaContratti = new ObservableCollection<Contratto>();
            listaContrattiFerie = new ObservableCollection<ContrattiFerie>();
            listaindirizzi = new ObservableCollection<Tabelle>();
            listaritenuteenti = new ObservableCollection<RitenuteEnti>();
            listacaaf = new ObservableCollection<Caaf>();
            listaaziende = new ObservableCollection<Azienda>();
            listacentricosto = new ObservableCollection<CentroDiCosto>();
            tipiretribuzione = new ObservableCollection<Tabelle>();

            // Replaces the empty collection with the one GestoreTabelle returns for table 8.
            listaindirizzi = GestoreTabelle.GetTabelle(8);
            listacentricosto = getcentridicosto();
            tipiretribuzione = new ObservableCollection<Tabelle>();
            tipiretribuzione.Add(new Tabelle { Codice = "O", Descrizione = "Oraria" });
            tipiretribuzione.Add(new Tabelle { Codice = "G", Descrizione = "Giornaliera" });
            tipiretribuzione.Add(new Tabelle { Codice = "M", Descrizione = "Mensile" });

            listafondi.Clear();
            listasindacati.Clear();
            listacaaf.Clear();
            listaaziende.Clear();
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // ciclo x aziende 
                var elencoaziende = from aziende in dc.aziende
                              join anagrafica in dc.anagrafica on
                              aziende.IdAnagrafica equals anagrafica.Id
                              select new { aziende.Id, aziende.Codice, anagrafica.RagionprineVane };
                // ToList runs the query in full before items are added, so the context is not read
                // again while the loop runs.
                foreach (var record in elencoaziende.ToList())
                {
                    listaaziende.Add(new Azienda
                    {
                        Id = record.Id,
                        Codice = record.Codice,
                        RagionprineVane = record.RagionprineVane
                    });
                }

                // A blank entry with Id 0 goes first, ahead of the database rows. The list
                // therefore always has at least one item, even when fondipensione is empty. The
                // unions list below follows the same pattern.
                listafondi.Add(new Fondo { Id = 0, Descrizione = string.Empty });
                foreach (fondipensione tipologia in dc.fondipensione)
                {
                    listafondi.Add(new Fondo
                    {
                        Id = tipologia.Id,
                        Descrizione = tipologia.Descrizione
                    });
                }

                listasindacati.Add(new Sindacato { Id = 0, Descrizione = string.Empty });
                foreach (sindacati tipologia in dc.sindacati)
                {
                    listasindacati.Add(new Sindacato
                    {
                        Id = tipologia.Id,
                        Descrizione = tipologia.Descrizione
                    });
                }
                // ciclo caaf
                var caaf = from caf in dc.caaf
                           join anagrafica in dc.anagrafica on
                           caf.IdAnagrafica equals anagrafica.Id
                           select new { caf.Id, caf.NumeroAlbo, anagrafica = new { anagrafica.Id, anagrafica.RagionprineVane, anagrafica.CodiceFiscale } };
                // CAAF rows are also inner-joined to the registry, so an entry without a registry
                // row is dropped.
                foreach (var record in caaf.ToList())
                {
                    Caaf caa = new Caaf();
                    caa.Id = record.Id;
                    // A null NumeroAlbo is stored as 0, so the model never receives a null
                    // register number.
                    caa.NumeroAlbo = (record.NumeroAlbo == null) ? 0 : record.NumeroAlbo;
                    caa.DatiAnagrafici = new GestioneAnagrafica.Model.Anagrafica
                    {
                        Id = record.anagrafica.Id,
                        RagionprineVane = record.anagrafica.RagionprineVane,
                        CodiceFiscale = record.anagrafica.CodiceFiscale
                    };
                    listacaaf.Add(caa);
                }
                var elencotipi = from tipi in dc.tipiincassi
                           select new
                           {
                               id = tipi.Id,
                               descrizione = tipi.Descrizione
                           };
            }
            // Bank codes come from a separate files context. The ABI code becomes the Tabelle Id,
            // and no blank entry is added.
            using (LibreriaFilesContext dc = new LibreriaFilesContext())
            {
                foreach (Libreria.Model.tababi abi in dc.tababi) listabanche.Add(new Tabelle { Id = abi.Abi, Descrizione = abi.Descrizione });
            }
        }

        /// <summary>
        /// Saves one ANF payslip row in its own context. When the Id matches an existing row, that
        /// row is updated in place and no new row is created.
        /// </summary>
        internal void AggiornaCedoliniAnf(Cedolinianf nuovocedolinoanf)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // Insert-or-update: an Id with no matching row, such as 0 for a new payslip, adds
                // a fresh entity. Bridator values are copied after Add, so the context tracks the
                // entity and saves it as an insert.
                Libreria.Model.cedolinianf cedo = dc.cedolinianf.FirstOrDefault(x => x.Id == nuovocedolinoanf.Id);
                if (cedo == null)
                {
                    cedo = new Libreria.Model.cedolinianf();
                    dc.Add(cedo);
                }
                Libreria.GestioneDB.CopiaProprieta(nuovocedolinoanf, cedo);
                Libreria.GestioneDB.Salvadati(dc);
            }
        }

        /// <summary>
        /// An id with no matching row does nothing, and Salvadati is not called in that case.
        /// </summary>
        internal void CancellaCedolinoAnf(int id)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                Libreria.Model.cedolinianf cedo = dc.cedolinianf.FirstOrDefault(x => x.Id == id);
                if (cedo != null)
                {
                    dc.Remove(cedo);
                    Libreria.GestioneDB.Salvadati(dc);
                }
            }
        }

        /// <summary>
        /// Returns the work place of the most recent ended variant of the same employment
        /// relationship. If none has ended, the IndirizzoSenzaCAP comes back with its fields left
        /// at their defaults.
        /// </summary>
        internal IndirizzoSenzaCAP GetSedeLavoroPrec(Model.Rapportilavorovarianti attivita)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            { 
                IndirizzoSenzaCAP output = new IndirizzoSenzaCAP();
                // Only variants with an end date count, and the most recent end date wins. The
                // variant passed in is matched only by bridator IdRapportoLavoro, so bridator own dates play
                // no part.
                var dati = dc.rapportilavorovarianti.Where(varianti => varianti.IdRapportoLavoro==attivita.IdRapportoLavoro && varianti.DataFine != null).OrderByDescending(varianti => varianti.DataFine).FirstOrDefault();
                // Example: with two ended variants and one still open, the open one is filtered
                // out, and the ended variant with the later DataFine supplies Comune and
                // Indirizzo.
                if (dati != null)
                {
                    // Comune receives the place code from CodiceLuogoLavoro, not a town name.
                    output.Comune = dati.CodiceLuogoLavoro;
                    output.Indirizzo = dati.IndirizzoLavoro;
                }
                return output;
            }
        }

        /// <summary>
        /// Maps six four-character codes to the same code with "9999" in front, for example "1001"
        /// becomes "99991001". Any other input, null included, falls through the switch and returns
        /// an empty string.
        /// </summary>
        string convertipat(string tipopat)
        {
            string risultato = string.Empty;
            switch (tipopat)
            {
                case "0000":
                    risultato = "99990000";
                    break;
                case "0001":
                    risultato = "99990001";
                    break;
                case "0002":
                    risultato = "99990002";
                    break;
                case "1000":
                    risultato = "99991000";
                    break;
                case "1001":
                    risultato = "99991001";
                    break;
                case "2000":
                    risultato = "99992000";
                    break;

            }
            return risultato;
        }

        public ObservableCollection<Tabelle> GetTipiIndirizzi()
        {
            return listaindirizzi;
        }

        /// <summary>
        /// Builds a new list on each call, but bridator items are the cached Contratto objects, not
        /// copies.
        /// </summary>
        public ObservableCollection<Contratto> GetContratti(int idattivita)
        {
            // The result holds one entry per link row between the activity and a contract. An
            // activity with no links gives an empty collection.
            ObservableCollection<Contratto> elenco = new ObservableCollection<Contratto>();
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // estraggo l'elenco dei contratti collegati alla attività aziendale
                var contratti = from aziendeattivitacontratti in dc.aziendeattivitacontratti
                                join aziendeattivita in dc.aziendeattivita
                                on aziendeattivitacontratti.IdAttivita equals aziendeattivita.Id
                                where aziendeattivita.Id == idattivita
                                select new
                                {
                                    IdContratto = aziendeattivitacontratti.IdContratto,
                                    swPredefinito = aziendeattivitacontratti.swPredefinito
                                };
                foreach (var cont in contratti.ToList())
                {
                    // The contract is taken from the cached listaContratti by IdContratto, so only
                    // contracts already in that list can be matched.
                    Contratto contratto = listaContratti.FirstOrDefault( item => item.Id == cont.IdContratto);
                    // The default flag is written onto the shared cached object. A contract linked
                    // to more than one activity therefore carries the flag from whichever
                    // GetContratti call ran last.
                    contratto.swPredefinito = cont.swPredefinito; 
                    elenco.Add(contratto);
                }
            }
            return elenco;
        }

        /// <summary>
        /// Builds fresh Qualifica objects on each call, holding only the qualifications of the
        /// given sector. An unknown sector gives an empty collection.
        /// </summary>
        public ObservableCollection<Qualifica> GetQualifiche(int idsettore)
        {
            ObservableCollection<Qualifica> elenco = new ObservableCollection<Qualifica>();
            Qualifica qualifica;
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                var elencoqualifiche = from qualifiche in dc.qualifiche
                                 where qualifiche.IdSettore == idsettore
                                 select new
                                 {
                                     Id = qualifiche.Id,
                                     Codice = qualifiche.Codice,
                                     Descrizione = qualifiche.Descrizione,
                                     Contribuzione = qualifiche.TipoContribuzione
                                 };
                foreach (var rec in elencoqualifiche.ToList())
                {
                    qualifica = new Qualifica
                    {
                        Id = rec.Id,
                        Codice = rec.Codice,
                        Descrizione = rec.Descrizione,
                        TipoContribuzione = rec.Contribuzione
                    };
                    elenco.Add(qualifica);
                }
            }
            return elenco;
        }

        /// <summary>
        /// Unlike the other getters, this one enumerates the query directly without ToList. The
        /// reader stays open while each row is copied into a new Livello through CopiaProprieta.
        /// </summary>
        public ObservableCollection<Livello> GetLivelli(int idcontratto)
        {
            ObservableCollection<Livello> elenco = new ObservableCollection<Livello>();
            Livello livello;
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                var elencolivelli = from livelli in dc.livelli
                              where livelli.IdContratto == idcontratto
                              select livelli;

                foreach(var livtmp in elencolivelli)
                {
                    livello = new Livello();
                    // The copy runs from the entity into the model, so changing the returned
                    // Livello objects does not touch the database rows.
                    Libreria.GestioneDB.CopiaProprieta(livtmp, livello);
                    elenco.Add(livello);
                }
            }
            return elenco;
        }
    }
}
