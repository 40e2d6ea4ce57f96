/*
 * Loads and saves the monthly Uniemens contribution returns and their related rows. It moves data
 * between Entity Framework Core entities from LibreriaDBContext and detached model objects,
 * copying field by field with GestioneDB.CopiaProprieta. The constructor preloads companies with
 * their entity positions, payroll-firm professionals and DM codes into fields; the public getters
 * hand these out, and the tag loaders use the DM codes to fill CausaleDescrizione. The Carica
 * methods build model graphs for a company, entity position, employee and period, and most public
 * Get methods simply forward to them. Most database methods open a short-lived context of their
 * own, so nothing stays tracked between calls; the Aggiorna methods insert or update a row and
 * mostly write the generated Id back, while the Cancella methods remove rows, in some cases with
 * their dependants.
 */
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Uniemens.Model;
using Libreria;
using Microsoft.EntityFrameworkCore;
using System.Data;
using System.Windows.Controls;
using System.Text.RegularExpressions;

namespace Uniemens.DataAccess
{
    public partial class UniemensProvider
    {
        #region Variabili

        /// <summary>
        /// Companies loaded once by the constructor, each with its officers, its entity positions
        /// and its Enpals positions. GetAziende returns this same instance, so changes a caller
        /// makes to it are seen by every later caller.
        /// </summary>
        private ObservableCollection<Uniemens.Model.Aziende> LAziende;
        /// <summary>
        /// Payroll-firm professionals loaded by the constructor; GetStudio returns this same
        /// instance rather than a copy.
        /// </summary>
        private ObservableCollection<Uniemens.Model.Studio> LStudio;
        /// <summary>
        /// DM codes used to look up CausaleDescrizione from a tag's Causale. The empty collection
        /// created in the constructor is replaced by the one read at the end of it, so the loaders
        /// see the loaded codes.
        /// </summary>
        private ObservableCollection<Uniemens.Model.Codicidm> LCodiciDM;
        /// <summary>
        /// Working list refilled by CaricaDipendentiCorrezioni: it is cleared and reloaded on each
        /// call, so it holds only the rows of the last company asked for.
        /// </summary>
        private ObservableCollection<Uniemens.Model.Uniemensdipendenti> LUniemensdipendenti;

        #endregion Variabili

        #region Costruttore

        /// <summary>
        /// Reads all reference data in one pass. What it loads lives as long as the provider, so
        /// rows added to the database later are not seen by GetAziende, GetStudio or GetCodiciDM
        /// until a new provider is created.
        /// </summary>
        public UniemensProvider()
        {
            LAziende = new ObservableCollection<Uniemens.Model.Aziende>();
            LStudio = new ObservableCollection<Uniemens.Model.Studio>();
            LCodiciDM = new ObservableCollection<Uniemens.Model.Codicidm>();
            LUniemensdipendenti = new ObservableCollection<Model.Uniemensdipendenti>();

            // Code table 109 from GestoreTabelle, used below to turn a numeric FormaGiuridica into
            // that table's Codice.
            ObservableCollection<Tabelle> LTipoDittaINPS = GestoreTabelle.GetTabellaTampone(109);

            using (LibreriaDBContext ldb = new LibreriaDBContext())
            {
                // One projection per company, carrying bridator officers with their personal data, bridator
                // activities and two filtered subsets of bridator agencies.
                var lAziende = from c in ldb.aziende
                               select new
                               {
                                   azienda = c,
                                   anagrafica = c.anagrafica,
                                   carichprinevani = from ccs in c.aziendecarichprinevani
                                                    select new
                                                    {
                                                        carica = ccs,
                                                        anagrafica = ccs.anagrafica
                                                    },
                                   attivita = c.aziendeattivita,
                                   enti = from z in c.aziendeenti
                                          where z.TipoEnte == 1215 || 
                                          (z.TipoEnte == 1216 && string.IsNullOrEmpty(z.DAComune))
                                          select z,
                                   enpals = from x in c.aziendeenti
                                            where x.TipoEnte == 1218
                                            select x,
                               };
                // Each projection row becomes one Model.Aziende. The related rows come from the
                // nested selects of the query above rather than from further lookups inside this
                // loop.
                foreach (var item in lAziende)
                {
                    Uniemens.Model.Aziende aziende = new Model.Aziende();

                    // The generic copy moves the columns that share a name. The assignments after
                    // it fill fields whose values come from the registry row, or from columns with
                    // a different name, such as Studio into IdStudio and CapLegale into CAP.
                    Libreria.GestioneDB.CopiaProprieta(item.azienda, aziende);
                    aziende.Id = item.azienda.Id;
                    aziende.RagionprineVane = item.anagrafica.RagionprineVane;
                    aziende.CodiceFiscale = item.anagrafica.CodiceFiscale;
                    aziende.IdStudio = item.azienda.Studio;
                    aziende.CAP = item.anagrafica.CapLegale;
                    // ISTAT takes Atecofin2025 from the first activity row, but only when there is
                    // at least one row and that value is not empty. With no activities, or an
                    // empty code, it becomes an empty string rather than null.
                    aziende.ISTAT = item.attivita?.Count() > 0 && !string.IsNullOrEmpty(item.attivita?.FirstOrDefault().Atecofin2025) ? item.attivita?.FirstOrDefault().Atecofin2025 : string.Empty;

                    // A FormaGiuridica that parses as an integer is replaced by the Codice of the
                    // table 109 row with that Id. For example, "12" becomes that row's Codice when
                    // a row with Id 12 exists. A non-numeric value, or a number with no matching
                    // row, keeps the copied text.
                    if (!string.IsNullOrEmpty(aziende.FormaGiuridica))
                    {
                        int ctst;

                        if (int.TryParse(aziende.FormaGiuridica, out ctst))
                        {
                            Tabelle tblFormeGiuridiche = LTipoDittaINPS.FirstOrDefault(z => z.Id == ctst);

                            if (tblFormeGiuridiche != null)
                                aziende.FormaGiuridica = tblFormeGiuridiche.Codice;
                        }
                    }

                    // Only four registry fields of each officer are kept; no column of the officer
                    // row itself is copied into the model.
                    aziende.AziendeCarichprineVani = new List<Uniemens.Model.Aziendecarichprinevani>();
                    foreach (var source in item.carichprinevani)
                    {
                        aziende.AziendeCarichprineVani.Add(new Uniemens.Model.Aziendecarichprinevani()
                        {
                            RagionprineVane = source.anagrafica.RagionprineVane,
                            Cognome = source.anagrafica.Cognome,
                            Nome = source.anagrafica.Nome,
                            CodiceFiscale = source.anagrafica.CodiceFiscale
                        });
                    }
                    // Filled from the enti subset of the query: positions with TipoEnte 1215, or
                    // with TipoEnte 1216 and no DAComune. A company with none gets an empty list,
                    // not null.
                    aziende.AziendeEnti = new List<Aziendeenti>();
                    foreach (aziendeenti source in item.enti)
                    {
                        aziende.AziendeEnti.Add(new Aziendeenti()
                        {
                            Id = source.Id,
                            Matricola = source.Matricola,
                            Descrizione = source.Descrizione,
                            swEsclusioneInvio = source.swEsclusioneInvio,
                            TipoEnte = source.TipoEnte,
                            DAComune = source.DAComune,
                            DACida = source.DACida,
                            DATipoDitta2 = source.DATipoDitta2,
                        });
                    }
                    // Filled from the positions with TipoEnte 1218 and kept apart from
                    // AziendeEnti; the same eight fields are copied into both lists.
                    aziende.PosizioniEnpals = new List<Aziendeenti>();
                    foreach (aziendeenti source in item.enpals)
                    {
                        aziende.PosizioniEnpals.Add(new Aziendeenti()
                        {
                            Id = source.Id,
                            Matricola = source.Matricola,
                            Descrizione = source.Descrizione,
                            swEsclusioneInvio = source.swEsclusioneInvio,
                            TipoEnte = source.TipoEnte,
                            DAComune = source.DAComune,
                            DACida = source.DACida,
                            DATipoDitta2 = source.DATipoDitta2,
                        });
                    }
                    LAziende.Add(aziende);
                }

                // Each payroll-firm professional carries bridator own tax code plus the tax code of the
                // firm it belongs to.
                var lStudio = from c in ldb.studioprofessionisti
                              select new Studio()
                              {
                                  Id = c.Id,
                                  RagionprineVane = c.anagrafica.RagionprineVane,
                                  CodiceFiscale = c.anagrafica.CodiceFiscale,
                                  TipoProfessionista = c.TipoProfessionista,
                                  IdStudio = c.IdStudio,
                                  CodiceFiscaleStudio = c.studio.anagrafica.CodiceFiscale
                              };

                // The query already projects Studio objects, and each one is copied into a new
                // Studio before it is added. The list therefore holds objects built outside the
                // query.
                foreach (Studio itemstudio in lStudio)
                {
                    Uniemens.Model.Studio stu = new Studio();
                    Libreria.GestioneDB.CopiaProprieta(itemstudio, stu);
                    LStudio.Add(stu);
                }
            }
            // Loaded after the context has been disposed, through GestioneDB rather than ldb. It
            // is assigned over the empty collection created above, and the tag loaders read the
            // loaded result.
            LCodiciDM = Libreria.GestioneDB.CaricaDatiFiles<Codicidm, Libreria.Model.codicidm>();
        }

        #endregion Costruttore

        #region Metodi

        /// <summary>
        /// Returns the collection filled by the constructor; no query runs here.
        /// </summary>
        public ObservableCollection<Model.Aziende> GetAziende() => LAziende;

        #region Uniemens azienda

        /// <summary>
        /// Builds the company report header for one entity position, year and month. The header
        /// comes with its company tags, its CIG entries with their own tags, and its union rows.
        /// Returns null when no header exists for that period.
        /// </summary>
        private Uniemensazienda CaricaUniemensAzienda(int idaziendeenti, short anno, byte mese)
        {
            Uniemensazienda lUniemensAzienda = null;
            using (LibreriaDBContext ldb = new LibreriaDBContext())
            {
                // FirstOrDefault gives null when the entity position has no header for that year
                // and month, and then the whole block below is skipped.
                uniemensazienda Tuniemensazienda = ldb.uniemensazienda.FirstOrDefault(z => z.IdAziendeEnti == idaziendeenti && z.Anno == anno && z.Mese == mese);
                if (Tuniemensazienda != null)
                {
                    lUniemensAzienda = new Uniemensazienda();
                    // The generic copy runs first because the Id it sets is needed by the tag, CIG
                    // and union queries below.
                    Libreria.GestioneDB.CopiaProprieta(Tuniemensazienda, lUniemensAzienda);
                    // All tags of the header are read in one query and split in memory below,
                    // rather than queried again for each CIG entry.
                    List<uniemenstag> lTag = (from c in ldb.uniemenstag
                                              where c.IdUniemensazienda == lUniemensAzienda.Id
                                              select c).ToList();

                    #region Tag azienda

                    // A tag with a null IdUniemensCIGAzienda belongs to the company itself; any
                    // other tag is attached below to bridator wage-subsidy entry.
                    foreach (uniemenstag itemTag in lTag.Where(z => z.IdUniemensazienda == lUniemensAzienda.Id && z.IdUniemensCIGAzienda == null))
                    {
                        Uniemenstag TUniemenstag = new Uniemenstag();
                        Libreria.GestioneDB.CopiaProprieta(itemTag, TUniemenstag);

                        // Collections here are created only when a first row is found. A header
                        // with no company tags, CIG entries or union rows therefore keeps those
                        // properties null rather than empty, and callers have to test for null.
                        if (lUniemensAzienda.Ttag == null)
                            lUniemensAzienda.Ttag = new ObservableCollection<Model.Uniemenstag>();
                        lUniemensAzienda.Ttag.Add(TUniemenstag);
                    }

                    #endregion Tag azienda

                    #region CIGAzienda

                    // Each CIG entry is copied before its tags are attached, because the tag
                    // filter below uses the copied Id.
                    foreach (uniemenscigazienda itemCIGAzienda in (from c in ldb.uniemenscigazienda
                                                                   where c.IdUniemensAzienda == lUniemensAzienda.Id
                                                                   select c))
                    {
                        Uniemenscigazienda Tuniemenscigazienda = new Uniemenscigazienda();
                        Libreria.GestioneDB.CopiaProprieta(itemCIGAzienda, Tuniemenscigazienda);

                        if (lUniemensAzienda.Uniemenscigazienda == null)
                            lUniemensAzienda.Uniemenscigazienda = new ObservableCollection<Model.Uniemenscigazienda>();
                        lUniemensAzienda.Uniemenscigazienda.Add(Tuniemenscigazienda);

                        #region Tag per CIGAzienda

                        // Tags are matched to a CIG entry only through IdUniemensCIGAzienda. They
                        // are taken from lTag, so they also belong to this header.
                        foreach (uniemenstag itemTag in lTag.Where(z => z.IdUniemensCIGAzienda == Tuniemenscigazienda.Id))
                        {
                            Uniemenstag TUniemenstag = new Uniemenstag();
                            Libreria.GestioneDB.CopiaProprieta(itemTag, TUniemenstag);

                            if (Tuniemenscigazienda.Tags == null)
                                Tuniemenscigazienda.Tags = new ObservableCollection<Uniemenstag>();
                            Tuniemenscigazienda.Tags.Add(TUniemenstag);
                        }

                        #endregion Tag per CIGAzienda
                    }

                    #endregion CIGAzienda

                    #region Sindacati

                    // Union rows are linked to the header Id, not to the entity position, so they
                    // are read only once a header exists.
                    foreach (uniemenssindacati itemUniemenssindacati in (from c in ldb.uniemenssindacati
                                                                         where c.IdUniemensAzienda == lUniemensAzienda.Id
                                                                         select c))
                    {
                        if (lUniemensAzienda.UniemensSindacati == null)
                            lUniemensAzienda.UniemensSindacati = new ObservableCollection<Model.Uniemenssindacati>();

                        Uniemenssindacati sind = new Uniemenssindacati();
                        Libreria.GestioneDB.CopiaProprieta<Libreria.Model.uniemenssindacati, Model.Uniemenssindacati>(itemUniemenssindacati, sind);
                        lUniemensAzienda.UniemensSindacati.Add(sind);
                    }
                    #endregion Sindacati
                }
            }
            // Null when no header was found above; otherwise the header with whichever collections
            // had rows.
            return lUniemensAzienda;
        }

        #endregion Uniemens azienda

        #endregion Metodi

        /// <summary>
        /// Lists the employee report rows of one entity position and month, joined to the registry
        /// by tax code and sorted by registry name. Only a summary of columns is filled: Id, tax
        /// code, the names, the three qualifications and TipoContribuzione.
        /// </summary>
        private ObservableCollection<Uniemens.Model.Uniemensdipendenti> CaricaUniemensDipendenti(int idaziendaenti, short anno, byte mese, bool? swuniemenssr41)
        {
            ObservableCollection<Uniemens.Model.Uniemensdipendenti> listaUniemensdipendenti = new ObservableCollection<Uniemens.Model.Uniemensdipendenti>();
            IQueryable<Model.Uniemensdipendenti> listaUniemensdipendenti_s;
            using (LibreriaDBContext lib_db = new LibreriaDBContext())
            {
                // Only false selects the ordinary rows, those with swUniemensCig null. Both true
                // and null take the else branch, which selects the rows flagged swUniemensCig
                // true.
                if (swuniemenssr41 == false)
                {
                    // The join keeps only registry rows with TipoSoggetto 01, 02, 04, 07 or 09, so
                    // an employee whose tax code has no such registry row is left out. Distinct
                    // drops rows identical in every projected column, such as copies made when two
                    // registry rows with the same tax code and names match one report row.
                    listaUniemensdipendenti_s = (from c in lib_db.uniemensdipendenti
                                                 where c.IdAziendeEnti == idaziendaenti && c.Anno == anno && c.Mese == mese && c.swUniemensCig == null
                                                 join anag in lib_db.anagrafica on c.CodiceFiscale equals anag.CodiceFiscale
                                                 where anag.TipoSoggetto == "01" || anag.TipoSoggetto == "02" || anag.TipoSoggetto == "04" || anag.TipoSoggetto == "07" || anag.TipoSoggetto == "09"
                                                 select new Model.Uniemensdipendenti
                                                 {

                                                     Id = c.Id,
                                                     CodiceFiscale = c.CodiceFiscale,
                                                     NomeDipendente = anag.RagionprineVane,
                                                     Cognome = anag.Cognome,
                                                     Nome = anag.Nome,

                                                     Qualifica1=c.Qualifica1,
                                                     Qualifica2=c.Qualifica2,
                                                     Qualifica3=c.Qualifica3,
                                                     TipoContribuzione=c.TipoContribuzione
                                                     
                                                 }).Distinct().OrderBy(z => z.NomeDipendente);


                }
                else
                {
                    listaUniemensdipendenti_s = (from c in lib_db.uniemensdipendenti
                                                 where c.IdAziendeEnti == idaziendaenti && c.Anno == anno && c.Mese == mese && c.swUniemensCig == true
                                                 join anag in lib_db.anagrafica on c.CodiceFiscale equals anag.CodiceFiscale
                                                 where anag.TipoSoggetto == "01" || anag.TipoSoggetto == "02" || anag.TipoSoggetto == "04" || anag.TipoSoggetto == "07" || anag.TipoSoggetto == "09"
                                                 select new Model.Uniemensdipendenti
                                                 {

                                                     Id = c.Id,
                                                     CodiceFiscale = c.CodiceFiscale,
                                                     NomeDipendente = anag.RagionprineVane,
                                                     Cognome = anag.Cognome,
                                                     Nome = anag.Nome,

                                                     Qualifica1 = c.Qualifica1,
                                                     Qualifica2 = c.Qualifica2,
                                                     Qualifica3 = c.Qualifica3,
                                                     TipoContribuzione = c.TipoContribuzione

                                                 }).Distinct().OrderBy(z => z.NomeDipendente);

                }
                // The query runs here, inside the using, and its results are added to the returned
                // collection; the collection is empty when nothing matches.
                foreach (Uniemens.Model.Uniemensdipendenti uniemensdipendenti in listaUniemensdipendenti_s)
                {
                    listaUniemensdipendenti.Add(uniemensdipendenti);
                }

            }

            return listaUniemensdipendenti;
        }

        /// <summary>
        /// Builds detached models for every employee row of one company, year and month, each with
        /// bridator child collections. It returns an empty collection when the period has no rows.
        /// </summary>
        private ObservableCollection<Model.Uniemensdipendenti> CaricaUniemensDipendentiCompleto(int idaziendaenti,Int16 anno, Byte mese)
        {
            ObservableCollection<Model.Uniemensdipendenti> Risultato = new ObservableCollection<Model.Uniemensdipendenti>();
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {
                // The four child collections are loaded with the rows through Include, so the
                // loops below read them without further queries.
                foreach (var recorduniemens in context.uniemensdipendenti.Include("uniemensautorizcig").Include("uniemenstag")
                                                                                                    .Include("uniemensinfoagg").Include("uniemensvariazioni")
                                                                                                    .Where(z => z.IdAziendeEnti == idaziendaenti && z.Anno == anno && z.Mese == mese))
                {
                    // Each report row gets a fresh model, and each child collection is created
                    // even when empty, so callers get empty lists rather than null.
                    Model.Uniemensdipendenti Tuniemensdip = new Model.Uniemensdipendenti();
                    Libreria.GestioneDB.CopiaProprieta(recorduniemens, Tuniemensdip);
                    Tuniemensdip.UniemensTag = new ObservableCollection<Model.Uniemenstag>();
                    foreach (var recordtag in recorduniemens.uniemenstag)
                    {
                        Model.Uniemenstag Tunitag = new Model.Uniemenstag();
                        Libreria.GestioneDB.CopiaProprieta(recordtag, Tunitag);
                        // The description is found in LCodiciDM, the DM codes read by the
                        // constructor, by matching Codice to the tag's Causale.
                        Tunitag.CausaleDescrizione = LCodiciDM.FirstOrDefault(z=> z.Codice == recordtag.Causale).Descrizione;
                        Tuniemensdip.UniemensTag.Add(Tunitag);
                    }
                    Tuniemensdip.Variazioni = new ObservableCollection<Model.Uniemensvariazioni>();
                    foreach (var recordvar in recorduniemens.uniemensvariazioni)
                    {
                        Model.Uniemensvariazioni Tuniemensvariazioni = new Model.Uniemensvariazioni();
                        Libreria.GestioneDB.CopiaProprieta(recordvar, Tuniemensvariazioni);
                        Tuniemensdip.Variazioni.Add(Tuniemensvariazioni);
                    }
                    Tuniemensdip.InfoAgg = new ObservableCollection<Uniemensinfoagg>();
                    foreach (var recordia in recorduniemens.uniemensinfoagg)
                    {
                        Uniemensinfoagg Tuniemensia = new Uniemensinfoagg();
                        Libreria.GestioneDB.CopiaProprieta(recordia, Tuniemensia);
                        Tuniemensdip.InfoAgg.Add(Tuniemensia);
                    }
                    Tuniemensdip.UniemensAutorizCig = new ObservableCollection<Model.Uniemensautorizcig>();
                    foreach (var recordac in recorduniemens.uniemensautorizcig)
                    {
                        Model.Uniemensautorizcig Tuniemensac = new Model.Uniemensautorizcig();
                        Libreria.GestioneDB.CopiaProprieta(recordac, Tuniemensac);
                        Tuniemensdip.UniemensAutorizCig.Add(Tuniemensac);
                    }
                    Risultato.Add(Tuniemensdip);
                }
            }
            return Risultato;
        }

        /// <summary>
        /// Reloads one employee report row by the Id of the given model and carries over its three
        /// name fields, which are not columns of that row. When no row has that Id, the result is a
        /// new model that holds only the names.
        /// </summary>
        private Model.Uniemensdipendenti CaricaUniemensDipendente(Model.Uniemensdipendenti Tuniemensdip)
        {
            Model.Uniemensdipendenti Risultato = new Model.Uniemensdipendenti();
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {
                var record = context.uniemensdipendenti.FirstOrDefault(z => z.Id == Tuniemensdip.Id);
                if(record != null)
                    Libreria.GestioneDB.CopiaProprieta(record, Risultato);
                Risultato.NomeDipendente   = Tuniemensdip.NomeDipendente;
                Risultato.Cognome    = Tuniemensdip.Cognome;
                Risultato.Nome       = Tuniemensdip.Nome;
            }
            return Risultato;
        }

        /// <summary>
        /// Copies the three name fields and the tax code between any two objects. With dynamic, the
        /// members are bound at run time, so an argument that lacks one of them fails only then,
        /// with a binder exception, rather than at compile time.
        /// </summary>
        private void CaricaTestataDipendente(dynamic origine, dynamic destinazione)
        {
            destinazione.NomeDipendente   = origine.NomeDipendente;
            destinazione.Cognome    = origine.Cognome;
            destinazione.Nome       = origine.Nome;
            destinazione.CodiceFiscale = origine.CodiceFiscale;
        }

        private ObservableCollection<Model.Uniemenssettimane> CaricaUniemensSettimaneDipendente(int iduniemensdipendente)
        {
            // Weeks of one employee report row, matched by IdUniemensdipendenti. No filter on
            // IdUniemensmeseprec is applied, so a week that also carries a previous-month key is
            // returned as well; CaricaUniemens leaves such weeks out.
            IEnumerable<Model.Uniemenssettimane> TuniemensSettimaner = Libreria.GestioneDB.CaricaDati<Model.Uniemenssettimane, Libreria.Model.uniemenssettimane>().Where(z => z.IdUniemensdipendenti == iduniemensdipendente);
            ObservableCollection<Model.Uniemenssettimane> Risultato = new ObservableCollection<Model.Uniemenssettimane>();
            foreach (var record in TuniemensSettimaner)
                Risultato.Add(record);

            return Risultato;
        }

        /// <summary>
        /// Days of one employee report row, each with its detail rows loaded through Include. As
        /// with the weeks, days are not filtered on IdUniemensmeseprec here.
        /// </summary>
        private ObservableCollection<Model.Uniemensgiorno> CaricaUniemensGiornoDipendente(int iduniemensdipendente)
        {
            ObservableCollection<Model.Uniemensgiorno> TuniemensGiornor = new ObservableCollection<Model.Uniemensgiorno>();
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var recorduniemens in context.uniemensgiorno.Include("uniemensgiornodettaglio").Where(z => z.IdUniemensdipendenti == iduniemensdipendente))
                {
                    Model.Uniemensgiorno Tuniemensgiorno = new Model.Uniemensgiorno();
                    Libreria.GestioneDB.CopiaProprieta(recorduniemens, Tuniemensgiorno);
                    Tuniemensgiorno.Uniemensgiornodettaglio = new ObservableCollection<Model.Uniemensgiornodettaglio>();
                    foreach (var recorddettaglio in recorduniemens.uniemensgiornodettaglio)
                    {
                        Model.Uniemensgiornodettaglio Tunidettaglio = new Model.Uniemensgiornodettaglio();
                        Libreria.GestioneDB.CopiaProprieta(recorddettaglio, Tunidettaglio);
                        Tuniemensgiorno.Uniemensgiornodettaglio.Add(Tunidettaglio);
                    }
                    TuniemensGiornor.Add(Tuniemensgiorno);
                }
            }
            // Sorting by Giorno happens after the copy, in memory, and the result is a new
            // collection rather than the one filled above.
            return new ObservableCollection<Model.Uniemensgiorno>(TuniemensGiornor.OrderBy(z => z.Giorno));
        }

        /// <summary>
        /// Tags of one company header or one employee report row that have the given Tipo. A
        /// tipoindice of 1 selects by IdUniemensazienda, and any other value selects by
        /// IdUniemensdipendenti.
        /// </summary>
        private ObservableCollection<Model.Uniemenstag> CaricaUniemensTag(int tipoindice, int idfiltro, Int16 tipo)
        {
            ObservableCollection<Model.Uniemenstag> TuniemensTag = new ObservableCollection<Model.Uniemenstag>();
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {

                IQueryable<Libreria.Model.uniemenstag> record;
                if (tipoindice == 1)
                    record = context.uniemenstag.Where(z => z.IdUniemensazienda == idfiltro && z.Tipo == tipo);
                else
                    record = context.uniemenstag.Where(z => z.IdUniemensdipendenti == idfiltro && z.Tipo == tipo);

                foreach (var recordtag in record)
                {
                    Model.Uniemenstag Tunitag = new Model.Uniemenstag();
                    Libreria.GestioneDB.CopiaProprieta(recordtag, Tunitag);
                    // The description is looked up in LCodiciDM, the DM codes read by the
                    // constructor, using the tag's Causale.
                    Tunitag.CausaleDescrizione = LCodiciDM.FirstOrDefault(z => z.Codice == Tunitag.Causale).Descrizione;
                    TuniemensTag.Add(Tunitag);
                }
            }
            return TuniemensTag;
        }

        /// <summary>
        /// Same as the overload that takes a Tipo, but returns the tags of every Tipo for the
        /// header or the employee row.
        /// </summary>
        private ObservableCollection<Model.Uniemenstag> CaricaUniemensTag(int tipoindice, int idfiltro)
        {
            ObservableCollection<Model.Uniemenstag> TuniemensTag = new ObservableCollection<Model.Uniemenstag>();
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {

                IQueryable<Libreria.Model.uniemenstag> record;
                if (tipoindice == 1)
                    record = context.uniemenstag.Where(z => z.IdUniemensazienda == idfiltro);
                else
                    record = context.uniemenstag.Where(z => z.IdUniemensdipendenti == idfiltro);

                foreach (var recordtag in record)
                {
                    Model.Uniemenstag Tunitag = new Model.Uniemenstag();
                    Libreria.GestioneDB.CopiaProprieta(recordtag, Tunitag);
                    Tunitag.CausaleDescrizione = LCodiciDM.FirstOrDefault(z => z.Codice == Tunitag.Causale).Descrizione;
                    TuniemensTag.Add(Tunitag);
                }
            }
            return TuniemensTag;
        }

        /// <summary>
        /// Distinct AnnoMese values of the CIG rows of one employee report row, kept in the order
        /// they are first met.
        /// </summary>
        private ObservableCollection<string> CaricaAnnomeseUniemensdipCIG (int iduniemensdipendenti)
        {
            ObservableCollection<string> TlistaAnnomese = new ObservableCollection<string>();
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {
                var record = from c in context.uniemenscig.Where(z => z.IdUniemensdipendenti == iduniemensdipendenti)
                             select new Model.Uniemenscig()
                             {
                                 AnnoMese = c.AnnoMese
                             };

                foreach (var recordanmese in record)
                {
                    // Duplicates are skipped with a linear Contains on the collection. For
                    // example, rows with A, A and B give the two entries A and B.
                    if(!TlistaAnnomese.Contains(recordanmese.AnnoMese))
                        TlistaAnnomese.Add(recordanmese.AnnoMese);
                }
            }
            
            return TlistaAnnomese;
        }

        /// <summary>
        /// CIG rows of one employee report row for one AnnoMese, ordered by Settimana within the
        /// query.
        /// </summary>
        private ObservableCollection<Model.Uniemenscig> CaricaUniemensCIG(int iduniemensdipendenti, string annomese)
        {
            ObservableCollection<Model.Uniemenscig> Tuniemenscig = new ObservableCollection<Model.Uniemenscig>();
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var recordcig in context.uniemenscig.Where(z => z.IdUniemensdipendenti == iduniemensdipendenti && z.AnnoMese == annomese).OrderBy(z => z.Settimana))
                {
                    Model.Uniemenscig Tcig = new Model.Uniemenscig();
                    Libreria.GestioneDB.CopiaProprieta(recordcig, Tcig);
                    Tuniemenscig.Add(Tcig);
                }
            }
            return Tuniemenscig; ;
        }

        /// <summary>
        /// Contract variations of one employee report row, in the order the database returns them,
        /// each copied into a new model.
        /// </summary>
        private ObservableCollection<Model.Uniemensvariazioni> CaricaUniemensVariazioni(int iduniemensdipendenti)
        {
            ObservableCollection<Model.Uniemensvariazioni> Tuniemensvariazioni = new ObservableCollection<Model.Uniemensvariazioni>();
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var recordvar in context.uniemensvariazioni.Where(z => z.IdUniemensdipendenti == iduniemensdipendenti))
                {
                    Model.Uniemensvariazioni Tuniemensvar = new Model.Uniemensvariazioni();
                    Libreria.GestioneDB.CopiaProprieta(recordvar, Tuniemensvar);
                    Tuniemensvariazioni.Add(Tuniemensvar);
                }
            }
            return Tuniemensvariazioni;
        }

        /// <summary>
        /// Previous-month records of one employee report row, without their weeks. The weeks are
        /// read one record at a time through CaricaUniemensSettimaneMPDipendente.
        /// </summary>
        private ObservableCollection<Model.Uniemensmeseprec> CaricaUniemensMesePrec(int iduniemensdipendente)
        {
            ObservableCollection<Model.Uniemensmeseprec> Tlistamp = new ObservableCollection<Model.Uniemensmeseprec>();
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var recordmp in context.uniemensmeseprec.Where(z => z.IdUniemensdipendenti == iduniemensdipendente))
                {

                    Model.Uniemensmeseprec TUniemensmp = new Model.Uniemensmeseprec();
                    Libreria.GestioneDB.CopiaProprieta(recordmp, TUniemensmp);
                    Tlistamp.Add(TUniemensmp);
                }
                return Tlistamp;
            }
        }

        /// <summary>
        /// Weeks of one previous-month record, matched by IdUniemensmeseprec rather than by the
        /// employee row.
        /// </summary>
        private ObservableCollection<Model.Uniemenssettimane> CaricaUniemensSettimaneMPDipendente(int iduniemensmeseprec)
        {
            IEnumerable<Model.Uniemenssettimane> TuniemensSettimaner = Libreria.GestioneDB.CaricaDati<Model.Uniemenssettimane, Libreria.Model.uniemenssettimane>().Where(z => z.IdUniemensmeseprec == iduniemensmeseprec);
            ObservableCollection<Model.Uniemenssettimane> Risultato = new ObservableCollection<Model.Uniemenssettimane>();
            foreach (var record in TuniemensSettimaner)
                Risultato.Add(record);

            return Risultato;
        }


        /// <summary>
        /// CIG authorisations of one employee report row for one Causale; rows with any other
        /// Causale are not returned.
        /// </summary>
        private ObservableCollection<Uniemensautorizcig> CaricaUniemensAutorizCIG(int iduniemensdipendenti, string causale)
        {
            ObservableCollection<Uniemensautorizcig> oc = new ObservableCollection<Uniemensautorizcig>();
            Uniemensautorizcig at;
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                IEnumerable<Libreria.Model.uniemensautorizcig> lista = db.uniemensautorizcig.Where(z => z.IdUniemensdipendenti == iduniemensdipendenti && z.Causale == causale);
                foreach (Libreria.Model.uniemensautorizcig rec in lista)
                {
                    at = new Uniemensautorizcig();
                    GestioneDB.CopiaProprieta(rec, at);
                    oc.Add(at);
                }
            }
            return oc;
        }
        /// <summary>
        /// Collaborator rows of one company, year and month, with names from the registry, sorted
        /// by NomeDipendente.
        /// </summary>
        private ObservableCollection<Uniemenscollaboratori> CaricaUniemensCollaboratori(int idazienda, short anno, byte mese)
        {
            ObservableCollection<Uniemenscollaboratori> oc = new ObservableCollection<Uniemenscollaboratori>();
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                IQueryable<Libreria.Model.uniemenscollaboratori> lista = DNROC.uniemenscollaboratori.Where(z => z.IdAzienda == idazienda && z.Anno == anno && z.Mese == mese);
                // Each of the three name fields is read by its own registry lookup on the tax
                // code, restricted to rows that have both Cognome and Nome set.
                var oritem = from c in lista
                             select new Uniemenscollaboratori
                             {
                                 Id = c.Id,
                                 IdAzienda = c.IdAzienda,
                                 Anno = c.Anno,
                                 Mese = c.Mese,
                                 CodiceComune = c.CodiceComune,
                                 Aliquota = c.Aliquota,
                                 DataDal = c.DataDal,
                                 DataAl = c.DataAl,
                                 TipoRapporto = c.TipoRapporto,
                                 CodiceAttivita =c.CodiceAttivita,
                                 Imponibile = (int)c.Imponibile,
                                 AltraAssicurazione = c.AltraAssicurazione,
                                 CodCalamita = c.CodCalamita,
                                 CodiceFiscale = c.CodiceFiscale,
                                 NomeDipendente = DNROC.anagrafica.FirstOrDefault(x => x.CodiceFiscale == c.CodiceFiscale &&
                                                              x.Cognome != null && x.Nome != null).RagionprineVane,

                                 Cognome = DNROC.anagrafica.FirstOrDefault(x => x.CodiceFiscale == c.CodiceFiscale &&
                                                              x.Cognome != null && x.Nome != null).Cognome,
                                 Nome = DNROC.anagrafica.FirstOrDefault(x => x.CodiceFiscale == c.CodiceFiscale &&
                                                              x.Cognome != null && x.Nome != null).Nome,


                             };
                // The ordering is part of the query. Enumerating it here executes it while the
                // context is still open.
                foreach (var rec in oritem.OrderBy(z => z.NomeDipendente))
                    oc.Add(rec);
            }
            return oc;
        }

        /// <summary>
        /// Sums the employee contribution ContributoDipendente1 of the payslip entity rows of type
        /// "A" for one contract variant and one MeseCompetenza. Returns 0 when no row matches.
        /// </summary>
        internal decimal PrendiContributoInpdap(int idRapportoLavoroVarianti, int meseCompetenza)
        {

            decimal Risultato = 0;
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // The variant and the month are reached through the payslip linked to each entity
                // row, and its payslip type; only the amount column is projected.
                var listaTenti = DNROC.cedolinienti.Where(Tenti => Tenti.Tipo == "A" && Tenti.cedolini.IdRapportoLavoroVarianti == idRapportoLavoroVarianti && Tenti.cedolini.cedolinitipi.MeseCompetenza == meseCompetenza).
                             Select(Tenti => new
                             {
                                 importo = Tenti.ContributoDipendente1
                             });
                // Each amount passes through FunzioniNumeriche.ToDecimal before it is added. For
                // example, two rows of 10.50 and 4.25 give 14.75.
                foreach (var rec in listaTenti)
                    Risultato = Risultato + FunzioniNumeriche.ToDecimal(rec.importo);
            }
            return Risultato;
        }




        /// <summary>
        /// Loads the CIG rows for one company report, each with a readable label for bridator Tipo code.
        /// Returns an empty collection when none match.
        /// </summary>
        private ObservableCollection<Uniemenscigazienda> CaricaUniemensCIGAzienda(int iduniemensazienda)
        {
            ObservableCollection<Uniemenscigazienda> LUniemenscigazienda = new ObservableCollection<Uniemenscigazienda>();
            using (var dbContext = new LibreriaDBContext())
            {
                foreach (uniemenscigazienda record in dbContext.uniemenscigazienda.Where(z => z.IdUniemensAzienda == iduniemensazienda))
                {
                    Uniemenscigazienda Rcordmodel = new Uniemenscigazienda();
                    GestioneDB.CopiaProprieta(record,Rcordmodel);
                    // Codes other than O, S, D and C leave DescrizioneTipo as the copy set it.
                    switch (Rcordmodel.Tipo)
                    {
                        case "O":
                            Rcordmodel.DescrizioneTipo = "Ordinaria";
                            break;
                        case "S":
                            Rcordmodel.DescrizioneTipo = "Straordinaria";
                            break;
                        case "D":
                            Rcordmodel.DescrizioneTipo = "Deroga";
                            break;
                        case "C":
                            Rcordmodel.DescrizioneTipo = "Solidaretà";
                            break;
                    }

                    LUniemenscigazienda.Add(Rcordmodel);
                }
            }
            return LUniemenscigazienda;
        }



        /// <summary>
        /// Positions of one entity position for a year and month. Each gets Cida from the linked
        /// entity row and a TipoManodoperaEstesa label. The employee lists are created empty and
        /// are not filled here.
        /// </summary>
        private ObservableCollection<Uniemenspaposizione> CaricaUniemensPaPosizioni(int idaziendaenti, Int16 anno, byte mese)
        {
            ObservableCollection<Uniemenspaposizione> LUniemenspaposizione = new ObservableCollection<Uniemenspaposizione>();
            using (var dbContext = new LibreriaDBContext())
            {
                // Raises the command timeout to 120 seconds for the queries run through this
                // context.
                dbContext.Database.SetCommandTimeout(120);
                var recordFind = dbContext.uniemenspaposizione.Include("aziendeenti").Where(z => z.IdAziendeEnti  == idaziendaenti && z.Anno == anno && z.Mese == mese);
                foreach (uniemenspaposizione record in recordFind)
                {
                    Uniemenspaposizione Rcordmodel = new Uniemenspaposizione();
                    GestioneDB.CopiaProprieta(record,Rcordmodel);
                    // Cida is read from aziendeenti, which is why the query includes that
                    // navigation.
                    Rcordmodel.Cida = record.aziendeenti.DACida;
                    // TipoManodopera "1" gives "OTD"; any other value, null included, gives "OTI".
                    Rcordmodel.TipoManodoperaEstesa = record.TipoManodopera=="1"? "OTD": "OTI";
                    Rcordmodel.ListaUniemenspadipendenti = new ObservableCollection<Uniemenspadipendenti>();
                    
                    LUniemenspaposizione.Add(Rcordmodel);
                }



            }
            return LUniemenspaposizione;
        }





        /// <summary>
        /// Positions of every entity for a year and month, or of one company when idazienda is
        /// given. Each comes with its employees, their pay rows and pay events, and five CISOA
        /// fields taken from payslip events. Unlike CaricaUniemensPaPosizioni, Cida and
        /// TipoManodoperaEstesa are not filled here.
        /// </summary>
        private ObservableCollection<Uniemenspaposizione> CaricaUniemensPosAgri(short anno, byte mese,int? idazienda)
        {
            ObservableCollection<Uniemenspaposizione> LUniemenspaposizione = new ObservableCollection<Uniemenspaposizione>();
            using (var dbContext = new LibreriaDBContext())
            {
                dbContext.Database.SetCommandTimeout(120);
                // Reads every position of the month; the company filter is not part of this query.
                var recordFind = dbContext.uniemenspaposizione.Include("aziendeenti").Where(z => z.Anno == anno && z.Mese == mese);
               
                foreach (uniemenspaposizione record in recordFind)
                {
                    // The company filter is applied in memory, through the entity position's
                    // IdAziende, after each row has been read.
                    if (idazienda!=null && record.aziendeenti.IdAziende != idazienda)continue;
                    
                    Uniemenspaposizione Rcordmodel = new Uniemenspaposizione();
                    GestioneDB.CopiaProprieta(record, Rcordmodel);
                    Rcordmodel.ListaUniemenspadipendenti = new ObservableCollection<Uniemenspadipendenti>();

                    LUniemenspaposizione.Add(Rcordmodel);
                }

                //Carico Dipendenti
                foreach (var record in LUniemenspaposizione)
                {
                    // One query per position, loading pay rows and their events through a
                    // two-level Include.
                    var recordFinddip = dbContext.uniemenspadipendenti.Include("uniemenspadipendentiretribuzione")
                        .Include("uniemenspadipendentiretribuzione.uniemenspadipendentiretribuzioneeventi").Where(z => z.IdUniemenspaposizione == record.Id);
                    // Registry names for the same employees, matched by tax code and limited to
                    // rows with both Cognome and Nome. Each result pairs an employee row Id with a
                    // name.
                    var recordjoin = from c in recordFinddip
                                     join anag in dbContext.anagrafica on c.CodiceFiscale equals anag.CodiceFiscale
                                     where anag.Cognome != null && anag.Nome != null
                                     select new { c.Id, anag.Cognome, anag.Nome };
                    // The name query runs once and its result is kept in memory, so the loop below
                    // can find names without another query per employee.
                    var recordjointolist  = recordjoin.ToList();
                    foreach (var recorddip in recordFinddip)
                    {
                        var Rcordmodeldip = new Uniemenspadipendenti();
                        GestioneDB.CopiaProprieta(recorddip, Rcordmodeldip);
                        // An employee with no matching registry row gets null names. When there
                        // are several matches, the first pair in the list is used.
                        var recordanagdip = recordjointolist.FirstOrDefault(z => z.Id == recorddip.Id);
                        Rcordmodeldip.Cognome = recordanagdip?.Cognome;
                        Rcordmodeldip.Nome = recordanagdip?.Nome;

                        Rcordmodeldip.ListaUniemenspadipendentiretribuzione = new ObservableCollection<Uniemenspadipendentiretribuzione>();
                        foreach (var recorddipretrib in recorddip.uniemenspadipendentiretribuzione)
                        {
                            var Rcordmodeldipretrib = new Uniemenspadipendentiretribuzione();
                            GestioneDB.CopiaProprieta(recorddipretrib, Rcordmodeldipretrib);
                            Rcordmodeldip.ListaUniemenspadipendentiretribuzione.Add(Rcordmodeldipretrib);
                            Rcordmodeldipretrib.ListaUniemenspadipendentiretribuzioneeventi = new ObservableCollection<Uniemenspadipendentiretribuzioneeventi>();
                            foreach (var recorddipretribeventi in recorddipretrib.uniemenspadipendentiretribuzioneeventi)
                            {
                                var Rcordmodeldipretribeventi = new Uniemenspadipendentiretribuzioneeventi();
                                GestioneDB.CopiaProprieta(recorddipretribeventi, Rcordmodeldipretribeventi);
                                Rcordmodeldipretrib.ListaUniemenspadipendentiretribuzioneeventi.Add(Rcordmodeldipretribeventi);
                            }
                        }

                        record.ListaUniemenspadipendenti.Add(Rcordmodeldip);
                    }
                    
                }

              

                //dati cartellini
                
                cedolinieventi rcordfind;
                // A third pass, run after all positions and employees are built. Each pay event
                // that points to a payslip event receives that event's five CISOA fields.
                foreach (var record in LUniemenspaposizione)
                {
                    foreach (var recorddip in record.ListaUniemenspadipendenti)
                    {
                        foreach (var recorddiprb in recorddip.ListaUniemenspadipendentiretribuzione)
                        {
                            foreach (var recorddipretribeventi in recorddiprb.ListaUniemenspadipendentiretribuzioneeventi)
                            {
                                // Events with a null or zero IdCedolinieventi have no payslip
                                // event and are skipped.
                                if(!recorddipretribeventi.IdCedolinieventi.IsNullOrZero())
                                {
                                    // One query per event. An Id with no row leaves the CISOA
                                    // fields as they were copied from the pay event.
                                    rcordfind = dbContext.cedolinieventi.FirstOrDefault(z => z.Id == recorddipretribeventi.IdCedolinieventi);
                                    if (rcordfind != null)
                                    {
                                        recorddipretribeventi.CISOANumProt = rcordfind.CISOANumProt;
                                        recorddipretribeventi.CISOANumAut = rcordfind.CISOANumAut;
                                        recorddipretribeventi.CISOARetrGiornMP = rcordfind.CISOARetrGiornMP;
                                        recorddipretribeventi.CISOANumGiornLavMP = rcordfind.CISOANumGiornLavMP;
                                        recorddipretribeventi.CISOATipoRetrLav = rcordfind.CISOATipoRetrLav;
                                    }
                                }
                            }
                        }
                    }
                }
            }

            return LUniemenspaposizione;
        }





   


        /// <summary>
        /// Returns the professionals read by the constructor; no query runs here.
        /// </summary>
        public ObservableCollection<Studio> GetStudio()
        {
          return LStudio;
        }

        /// <summary>
        /// The value is matched against IdAziendeEnti inside CaricaUniemensAzienda, whatever the
        /// parameter name. The result is null when there is no header for the period.
        /// </summary>
        public Uniemensazienda GetUniemensAzienda(int idaziendeattivita, short anno, byte mese)
        {
            return CaricaUniemensAzienda(idaziendeattivita, anno, mese);

        }


        /// <summary>
        /// Forwards to CaricaDipendenti. With swCollaboratori the first argument is taken as a
        /// company Id, otherwise as an entity position Id.
        /// </summary>
        public ObservableCollection<Uniemensdipendenti> GetDipendenti(int idaziendaenti, DateTime iniziomese, bool swCollaboratori)
        {
            return CaricaDipendenti(idaziendaenti, iniziomese, swCollaboratori);
        }

        /// <summary>
        /// Returns the DM codes read at the end of the constructor.
        /// </summary>
        public ObservableCollection<Codicidm> GetCodiciDM()
        {
            return LCodiciDM;
        }
        /// <summary>
        /// The bool cannot be null here, so false gives the ordinary rows and true gives the rows
        /// flagged swUniemensCig.
        /// </summary>
        public ObservableCollection<Uniemensdipendenti> GetUniemensDipendenti(int idaziendaenti, short anno, byte mese, bool swuniemenssr41)
        {
            return CaricaUniemensDipendenti(idaziendaenti, anno, mese, swuniemenssr41);
        }
        


        /// <summary>
        /// Each row comes with its tags, variations, additional information and CIG authorisations
        /// already copied.
        /// </summary>
        public ObservableCollection<Uniemensdipendenti> GetUniemensDipendentiCompleto(int idaziendaenti, short anno, byte mese)
        {
            return CaricaUniemensDipendentiCompleto(idaziendaenti, anno, mese);
        }
        /// <summary>
        /// The caller's three name fields are carried over to the reloaded row.
        /// </summary>
        public Uniemensdipendenti GetUniemensDipendente(Uniemensdipendenti uniemensdip)
        {
            return CaricaUniemensDipendente(uniemensdip);
        }
        /// <summary>
        /// A tipoindice of 1 reads the tags of a company header; any other value reads the tags of
        /// an employee report row.
        /// </summary>
        public ObservableCollection<Uniemenstag> GetUniemensTag(int tipoindice, int idfiltro, short tipo)
        {
            return CaricaUniemensTag(tipoindice,idfiltro,tipo);
        }
         public ObservableCollection<Uniemenstag> GetUniemensTag(int tipoindice, int idfiltro)
        {
            return CaricaUniemensTag(tipoindice,idfiltro);
        }
        /// <summary>
        /// One entry per distinct AnnoMese of the employee's CIG rows.
        /// </summary>
        public ObservableCollection<string> GetAnnomeseUniemensdipCIG(int iduniemensdipendenti)
        {
            return CaricaAnnomeseUniemensdipCIG(iduniemensdipendenti);

        }
        

        


        


        /// <summary>
        /// Weeks read by employee report row, with no exclusion of previous-month weeks.
        /// </summary>
        public ObservableCollection<Uniemenssettimane> GetUniemensSettimane(int iduniemensdipendente)
        {
            return CaricaUniemensSettimaneDipendente(iduniemensdipendente);
        }

        /// <summary>
        /// Days with their details, sorted by Giorno.
        /// </summary>
        public ObservableCollection<Uniemensgiorno> GetUniemensGiorno(int iduniemensdipendente)
        {
            return CaricaUniemensGiornoDipendente(iduniemensdipendente);
        }

         /// <summary>
         /// CIG rows of one AnnoMese, ordered by Settimana.
         /// </summary>
         public ObservableCollection<Uniemenscig> GetUniemensCIG(int iduniemensdip, string annomese)
        {
            return CaricaUniemensCIG(iduniemensdip,annomese);
        }

        public ObservableCollection<Uniemensvariazioni> GetUniemensVariazioni(int iduniemensdipendente)
        {
            return CaricaUniemensVariazioni(iduniemensdipendente);
        }


        /// <summary>
        /// Previous-month records without their weeks.
        /// </summary>
        public  ObservableCollection<Uniemensmeseprec> GetListaUniemensMesePrec(int iduniemensdipendente)
        {
            return CaricaUniemensMesePrec(iduniemensdipendente);
        }


        /// <summary>
        /// Weeks of one previous-month record.
        /// </summary>
        public ObservableCollection<Uniemenssettimane> GetUniemensSettimaneMesePrec(int iduniemensmeseprec)
        {
            return CaricaUniemensSettimaneMPDipendente(iduniemensmeseprec);
        }
        /// <summary>
        /// Authorisations filtered by Causale as well as by employee row.
        /// </summary>
        public ObservableCollection<Uniemensautorizcig> GetUniemensAutorizCIG(int iduniemensdipendenti, string causale)
        {
            return CaricaUniemensAutorizCIG(iduniemensdipendenti,causale);
        }



        /// <summary>
        /// Forwards to CaricaUniemens; a null idazienda returns the rows of every company.
        /// </summary>
        public ObservableCollection<Uniemens.Model.Uniemens> GetUniemens(short anno, byte mese, int? idazienda, bool swuniemenscig)
        {
            return CaricaUniemens(anno, mese, idazienda, swuniemenscig);
        }


        /// <summary>
        /// Collaborator rows are keyed by company, not by entity position.
        /// </summary>
        public ObservableCollection<Uniemenscollaboratori> GetUniemensCollaboratori(int idazienda, short anno, byte mese)
        {
            return CaricaUniemensCollaboratori(idazienda, anno, mese);
        }
        /// <summary>
        /// The INPDAP-only fields, Casse included, start empty.
        /// </summary>
        public ObservableCollection<UniemensINPDAP> GetUniemensINPDAP(int idaziendeenti, short anno, byte mese)
        {
            return CaricaUniemensINPDAP(idaziendeenti, anno, mese);
        }
        /// <summary>
        /// The employee lists of the returned positions are empty.
        /// </summary>
        public ObservableCollection<Uniemenspaposizione> GetUniemensPaPosizioni(int idaziendaenti, short anno, byte mese)
        {
            return CaricaUniemensPaPosizioni(idaziendaenti, anno, mese);
        }
        /// <summary>
        /// A null idazienda returns the positions of every entity.
        /// </summary>
        public ObservableCollection<Uniemenspaposizione> GetUniemensPosAgri(short anno, byte mese, int? idazienda)
        {
            return CaricaUniemensPosAgri(anno, mese, idazienda);
        }



        #region Collaboratori
        /// <summary>
        /// Inserts or updates one employee report row by Id. A model whose Id finds no stored row
        /// is added as a new row.
        /// </summary>
        public void AggiornaUniemensdip(Uniemensdipendenti TUniemensdipendenti)
        {
            using (var dbContext = new Libreria.DataContext.LibreriaDBContext())
            {
                var recordFind = dbContext.uniemensdipendenti.FirstOrDefault(z => z.Id == TUniemensdipendenti.Id);
                if (recordFind == null)
                {
                    recordFind = new uniemensdipendenti();
                    dbContext.uniemensdipendenti.Add(recordFind);
                }

                // The copy runs from the model to the entity, so every property CopiaProprieta
                // matches overwrites the stored value.
                GestioneDB.CopiaProprieta(TUniemensdipendenti, recordFind);

                dbContext.SaveChanges();

                // Read after SaveChanges, so a newly added row gives its generated key back to the
                // caller.
                TUniemensdipendenti.Id = recordFind.Id;
            }

        }
        #endregion

        #region Delete
        /// <summary>
        /// Deletes an employee's report row together with all bridator dependent rows: CIG
        /// authorisations, CIG, previous-month records and their weeks, weeks, tags, variations,
        /// and days with their details.
        /// </summary>
        public void CancellaUniemensdip(Uniemensdipendenti TUniemensdipendenti)
        {
            using (var dbContext = new Libreria.DataContext.LibreriaDBContext())
            {
                // Children are marked for removal before the parent row, each kind by
                // IdUniemensdipendenti. Previous-month weeks go before their previous-month
                // record, and days are loaded with their details so both can be removed.
                var recordsAutorizcig = dbContext.uniemensautorizcig.Where(z => z.IdUniemensdipendenti == TUniemensdipendenti.Id);
                foreach (var record in recordsAutorizcig)
                    dbContext.Remove(record);


                var recordsCig = dbContext.uniemenscig.Where(z => z.IdUniemensdipendenti == TUniemensdipendenti.Id);
                foreach (var record in recordsCig)
                    dbContext.Remove(record);


                var recordsmeseprec = dbContext.uniemensmeseprec.Where(z => z.IdUniemensdipendenti == TUniemensdipendenti.Id);
                foreach (var record in recordsmeseprec)
                {
                    var recordSetmprec = dbContext.uniemenssettimane.Where(z => z.IdUniemensmeseprec == record.Id);
                    foreach (var recorddet in recordSetmprec)
                        dbContext.Remove(recorddet);

                    dbContext.Remove(record);

                }

                var recordsSettimane = dbContext.uniemenssettimane.Where(z => z.IdUniemensdipendenti == TUniemensdipendenti.Id);
                foreach (var record in recordsSettimane)
                    dbContext.Remove(record);


                var recordstag = dbContext.uniemenstag.Where(z => z.IdUniemensdipendenti == TUniemensdipendenti.Id);
                foreach (var record in recordstag)
                    dbContext.Remove(record);


                var recordsvariazioni = dbContext.uniemensvariazioni.Where(z => z.IdUniemensdipendenti == TUniemensdipendenti.Id);
                foreach (var record in recordsvariazioni)
                    dbContext.Remove(record);


                var recordsgiorno = dbContext.uniemensgiorno.Include("uniemensgiornodettaglio").Where(z => z.IdUniemensdipendenti == TUniemensdipendenti.Id);
                foreach (var record in recordsgiorno)
                {
                    foreach (var recorddet in record.uniemensgiornodettaglio)
                        dbContext.Remove(recorddet);

                    dbContext.Remove(record);

                }

                //record da cancellare
                var recordsDip = dbContext.uniemensdipendenti.FirstOrDefault(z => z.Id == TUniemensdipendenti.Id);
                // All removals are written by this single SaveChanges, which runs only when the
                // parent row exists. When it does not, the child removals marked above are dropped
                // with the context.
                if (recordsDip != null)
                {
                    dbContext.Remove(recordsDip);
                    dbContext.SaveChanges();
                }
            }
        }
        #endregion

        #region GESTIONE STANDARD UNIEMENS

        #region AZIENDA


        /// <summary>
        /// Inserts or updates a company report header by Id.
        /// </summary>
        public void AggiornaUniemensAzienda(Uniemensazienda TUniemensazienda)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensazienda.FirstOrDefault(z => z.Id == TUniemensazienda.Id);

                if (item == null)
                {
                    item = new Libreria.Model.uniemensazienda();
                    DBCont.uniemensazienda.Add(item);
                }
                Libreria.GestioneDB.CopiaProprieta(TUniemensazienda, item);
                DBCont.SaveChanges();
                // The Id is read after SaveChanges because a new row gets bridator key only when it is
                // saved.
                TUniemensazienda.Id = item.Id;
            }
        }

        /// <summary>
        /// Removes only the header row. Tags, CIG entries and union rows linked to it are not
        /// touched by this method.
        /// </summary>
        public void CancellaUniemensAzienda(Uniemensazienda TUniemensazienda)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensazienda.FirstOrDefault(z => z.Id == TUniemensazienda.Id);

                if (item != null)
                {
                    DBCont.Remove(item);
                    DBCont.SaveChanges();
                }
            }
        }

        #endregion AZIENDA

        




        #region DIPENDENTE DEBITO CREDITO


        /// <summary>
        /// Inserts or updates one tag by Id. Every matched property overwrites the stored row, and
        /// the key goes back to the caller.
        /// </summary>
        public void AggiornaUniemensdipDebitoCredito(Uniemenstag TUniemenstag)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemenstag.FirstOrDefault(z => z.Id == TUniemenstag.Id);

                if (item == null)
                {
                    item = new Libreria.Model.uniemenstag();
                    DBCont.uniemenstag.Add(item);
                }
                Libreria.GestioneDB.CopiaProprieta(TUniemenstag, item);
                DBCont.SaveChanges();
                TUniemenstag.Id = item.Id;
            }
        }

        /// <summary>
        /// Removes one tag by Id; SaveChanges runs only when the tag is found.
        /// </summary>
        public void CancellaUniemensdipDebitoCredito(Uniemenstag TUniemenstag)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemenstag.FirstOrDefault(z => z.Id == TUniemenstag.Id);

                if (item != null)
                {
                    DBCont.Remove(item);
                    DBCont.SaveChanges();
                }
            }
        }


        #endregion DIPENDENTE DEBITO CREDITO

        #region DIPENDENTE SETTIMANE



        /// <summary>
        /// Adds a week event, or adds to an existing one. The match is on employee row, Settimana
        /// and CodiceEvento, not on Id.
        /// </summary>
        public void AggiornaUniemensdipSettimana(Uniemenssettimane TUniemenssett)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemenssettimane.FirstOrDefault(z => z.IdUniemensdipendenti == TUniemenssett.IdUniemensdipendenti && z.Settimana == TUniemenssett.Settimana && z.CodiceEvento == TUniemenssett.CodiceEvento);

                // A new row takes every property from the caller. A match keeps its other columns
                // and only sums DifferenzeAccredito: a stored 3 plus an incoming 2 gives 5, and a
                // null on either side gives null. The sum is an int cast back to short?, which in
                // an unchecked context wraps above 32767.
                if (item == null)
                {
                    item = new Libreria.Model.uniemenssettimane();
                    DBCont.uniemenssettimane.Add(item);
                    Libreria.GestioneDB.CopiaProprieta(TUniemenssett, item);
                }
                else
                    item.DifferenzeAccredito = (short?)(item.DifferenzeAccredito + TUniemenssett.DifferenzeAccredito);


                DBCont.SaveChanges();
                // For a match, the caller receives the stored row's Id, which can differ from the
                // Id it sent.
                TUniemenssett.Id = item.Id;
            }
        }

        public void CancellaUniemensdipSettimana(int iduniemensdipendente, int settimana)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                // Removes every event of the given week for the employee, whatever bridator code. An
                // empty match still calls SaveChanges, which then has nothing to write.
                var items = DBCont.uniemenssettimane.Where(z => z.IdUniemensdipendenti == iduniemensdipendente && z.Settimana == settimana);
                // Rows are marked for removal while the query is enumerated and are deleted by the
                // single save below.
                foreach (var item in items)
                    if (item != null) DBCont.Remove(item);

                DBCont.SaveChanges();
            }
        }

        /// <summary>
        /// Removes the rows with the same employee row, Settimana and CodiceEvento that
        /// AggiornaUniemensdipSettimana matches on; other events of that week stay.
        /// </summary>
        public void CancellaUniemensdipSettimanaEvento(Uniemenssettimane TUniemenssett)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var items = DBCont.uniemenssettimane.Where(z => z.IdUniemensdipendenti == TUniemenssett.IdUniemensdipendenti && z.Settimana == TUniemenssett.Settimana && z.CodiceEvento == TUniemenssett.CodiceEvento);
                foreach (var item in items)
                    if (item != null) DBCont.Remove(item);
                
                DBCont.SaveChanges();
            }
        }


        #endregion DIPENDENTI SETTIMANE

        


        #region DIPENDENTE GIORNO

        #region DIPENDENTE GIORNO

        /// <summary>
        /// Inserts or updates one day row by Id. Its details are saved separately through
        /// AggiornaUniemensDipGiornoDettaglio.
        /// </summary>
        public void AggiornaUniemensDipGiorno(Uniemensgiorno TUniemensgiorno)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensgiorno.FirstOrDefault(z => z.Id == TUniemensgiorno.Id);

                if (item == null)
                {
                    item = new Libreria.Model.uniemensgiorno();
                    DBCont.uniemensgiorno.Add(item);
                }
                Libreria.GestioneDB.CopiaProprieta(TUniemensgiorno, item);
                DBCont.SaveChanges();
                TUniemensgiorno.Id = item.Id;
            }
        }

        /// <summary>
        /// Removes the day row only; its detail rows are not removed here. SaveChanges runs even
        /// when no row was found.
        /// </summary>
        public void CancellaUniemensDipGiorno(Uniemensgiorno TUniemensgiorno)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensgiorno.FirstOrDefault(z => z.Id == TUniemensgiorno.Id);

                if (item != null)
                    DBCont.Remove(item);

                DBCont.SaveChanges();
            }
        }

        #endregion DIPENDENTE GIORNO

        #region DIPENDENTE GIORNO DETTAGLIO

        /// <summary>
        /// Inserts or updates one detail row of a day by Id and writes the key back.
        /// </summary>
        public void AggiornaUniemensDipGiornoDettaglio(Uniemensgiornodettaglio TUniemensgiornodettaglio)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensgiornodettaglio.FirstOrDefault(z => z.Id == TUniemensgiornodettaglio.Id);

                if (item == null)
                {
                    item = new Libreria.Model.uniemensgiornodettaglio();
                    DBCont.uniemensgiornodettaglio.Add(item);
                }
                Libreria.GestioneDB.CopiaProprieta(TUniemensgiornodettaglio, item);
                DBCont.SaveChanges();
                TUniemensgiornodettaglio.Id = item.Id;
            }
        }

        /// <summary>
        /// SaveChanges runs even when the detail row is not found, and then has nothing to write.
        /// </summary>
        public void CancellaUniemensDipGiornoDettaglio(Uniemensgiornodettaglio TUniemensgiornodettaglio)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensgiornodettaglio.FirstOrDefault(z => z.Id == TUniemensgiornodettaglio.Id);

                if (item != null)
                    DBCont.Remove(item);

                DBCont.SaveChanges();
            }
        }

        #endregion DIPENDENTE GIORNO DETTAGLIO


        #endregion DIPENDENTE GIORNO



        #region DIPENDENTE CIG

        /// <summary>
        /// Matches on employee row, AnnoMese and Settimana rather than Id. Saving the same week
        /// again therefore updates the stored row instead of adding a second one.
        /// </summary>
        public void AggiornaUniemensdipCIG(Uniemenscig TUniemenscig)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemenscig.FirstOrDefault(z => z.IdUniemensdipendenti == TUniemenscig.IdUniemensdipendenti && z.AnnoMese == TUniemenscig.AnnoMese && z.Settimana == TUniemenscig.Settimana);

                if (item == null)
                {
                    item = new Libreria.Model.uniemenscig();
                    DBCont.uniemenscig.Add(item);
                    // Only a new row takes every property from the caller; the branch below
                    // changes two columns.
                    Libreria.GestioneDB.CopiaProprieta(TUniemenscig, item);
                }
                else
                {
                    item.DifferenzeAccredito = 0;
                    // The stored value is first set to zero, so the result equals the incoming
                    // DifferenzeAccredito rather than a running total. Lifted nullable arithmetic
                    // makes a null incoming value give null, not zero. TipoCopertura is also
                    // overwritten, and every other column keeps bridator stored value.
                    item.DifferenzeAccredito = (short?)(item.DifferenzeAccredito + TUniemenscig.DifferenzeAccredito);
                    item.TipoCopertura = TUniemenscig.TipoCopertura;
                }
                DBCont.SaveChanges();
                TUniemenscig.Id = item.Id;
            }
        }

        /// <summary>
        /// Removes one CIG row by Id; SaveChanges runs only when it is found.
        /// </summary>
        public void CancellaUniemensdipCIG(Uniemenscig TUniemenscig)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemenscig.FirstOrDefault(z => z.Id == TUniemenscig.Id);

                if (item != null)
                {
                    DBCont.Remove(item);
                    DBCont.SaveChanges();
                }
            }
        }

        #endregion DIPENDENTI CIG



        #region DIPENDENTE VARIAZIONI CONTRATTUALI



        /// <summary>
        /// Inserts or updates one contract variation by Id and writes the key back.
        /// </summary>
        public void AggiornaUniemensdipVariazioni(Uniemensvariazioni TUniemensvariazioni)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensvariazioni.FirstOrDefault(z => z.Id == TUniemensvariazioni.Id);

                if (item == null)
                {
                    item = new Libreria.Model.uniemensvariazioni();
                    DBCont.uniemensvariazioni.Add(item);
                }
                Libreria.GestioneDB.CopiaProprieta(TUniemensvariazioni, item);
                DBCont.SaveChanges();
                TUniemensvariazioni.Id = item.Id;
            }
        }

        /// <summary>
        /// Removes one variation by Id; SaveChanges runs only when it is found.
        /// </summary>
        public void CancellaUniemensdipVariazioni(Uniemensvariazioni TUniemensvariazioni)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensvariazioni.FirstOrDefault(z => z.Id == TUniemensvariazioni.Id);

                if (item != null)
                {
                    DBCont.Remove(item);
                    DBCont.SaveChanges();
                }
            }
        }


        #endregion DIPENDENTE VARIAZIONI CONTRATTUALI


        #region DIPENDENTE MESE PREC



        /// <summary>
        /// Only the prior-month correction row is saved here. Bridator weeks are stored separately
        /// through AggiornaUniemensdipMesePrecSettimana.
        /// </summary>
        public void AggiornaUniemensdipMesePrec(Uniemensmeseprec TUniemensmeseprec)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                // Looked up by Id. A record with no match is added, and the copy overwrites the
                // stored columns.
                var item = DBCont.uniemensmeseprec.FirstOrDefault(z => z.Id == TUniemensmeseprec.Id);

                if (item == null)
                {
                    item = new Libreria.Model.uniemensmeseprec();
                    DBCont.uniemensmeseprec.Add(item);
                }
                Libreria.GestioneDB.CopiaProprieta(TUniemensmeseprec, item);
                DBCont.SaveChanges();
                TUniemensmeseprec.Id = item.Id;
            }
        }

        /// <summary>
        /// Removes one previous-month record and the weeks that point to it. Days linked to the
        /// record are not removed here.
        /// </summary>
        public void CancellaUniemensdipMesePrec(Uniemensmeseprec TUniemensmeseprec)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                bool trovato = false;

                // The weeks are marked first, by IdUniemensmeseprec, so they are deleted in the
                // same save as their record.
                var itemssett = DBCont.uniemenssettimane.Where(z => z.IdUniemensmeseprec == TUniemensmeseprec.Id);
                foreach (var itemsett in itemssett)
                    if (itemsett != null)
                    {
                        DBCont.Remove(itemsett);
                        trovato = true;
                    }

                var itemmeseprec = DBCont.uniemensmeseprec.FirstOrDefault(z => z.Id == TUniemensmeseprec.Id);
                if (itemmeseprec != null)
                {
                    DBCont.Remove(itemmeseprec);
                    trovato = true;
                }
                // SaveChanges is skipped when neither weeks nor the record were found.
                if (trovato)
                    DBCont.SaveChanges();
            }
        }


        #endregion DIPENDENTI MESE PREC

        #region DIPENDENTE MESE PREC SETTIMANE


        public void AggiornaUniemensdipMesePrecSettimana(Uniemenssettimane TUniemensmeseprecsettim)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                // The key is previous-month record, Settimana and CodiceEvento. A match sums
                // DifferenzeAccredito the same way as AggiornaUniemensdipSettimana; for example, 4
                // plus 1 gives 5.
                var item = DBCont.uniemenssettimane.FirstOrDefault(z => z.IdUniemensmeseprec == TUniemensmeseprecsettim.IdUniemensmeseprec && z.Settimana == TUniemensmeseprecsettim.Settimana && z.CodiceEvento == TUniemensmeseprecsettim.CodiceEvento);

                // Only a newly added row receives all properties from the caller. An existing
                // match keeps bridator other columns unchanged.
                if (item == null)
                {
                    item = new Libreria.Model.uniemenssettimane();
                    DBCont.uniemenssettimane.Add(item);
                    Libreria.GestioneDB.CopiaProprieta(TUniemensmeseprecsettim, item);
                }
                else
                    item.DifferenzeAccredito = (short?)(item.DifferenzeAccredito + TUniemensmeseprecsettim.DifferenzeAccredito);


                DBCont.SaveChanges();
                TUniemensmeseprecsettim.Id = item.Id;
            }
        }

        /// <summary>
        /// Removes every event of one week of a previous-month record, whatever its code.
        /// </summary>
        public void CancellaUniemensdipMesePrecSettimana(int iduniemensmeseprec, int settimana)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var items = DBCont.uniemenssettimane.Where(z => z.IdUniemensmeseprec == iduniemensmeseprec && z.Settimana == settimana);
                foreach (var item in items)
                    if (item != null) DBCont.Remove(item);

                DBCont.SaveChanges();
            }
        }

        /// <summary>
        /// Removes only the rows with the given event code in that week of the previous-month
        /// record.
        /// </summary>
        public void CancellaUniemensdipMesePrecSettimanaEvento(Uniemenssettimane TUniemensmeseprecsettim)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var items = DBCont.uniemenssettimane.Where(z => z.IdUniemensmeseprec == TUniemensmeseprecsettim.IdUniemensmeseprec && z.Settimana == TUniemensmeseprecsettim.Settimana && z.CodiceEvento == TUniemensmeseprecsettim.CodiceEvento);
                foreach (var item in items)
                    if (item != null) DBCont.Remove(item);

                DBCont.SaveChanges();
            }
        }


        #endregion DIPENDENTE MESE PREC SETTIMANE

        #region DIPENDENTE AUTORIZ. CIG

        /// <summary>
        /// Inserts or updates one CIG authorisation by Id and writes the key back.
        /// </summary>
        public void AggiornaUniemensdipAutorizCIG(Uniemensautorizcig TUniemensautorizcig)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensautorizcig.FirstOrDefault(z => z.Id == TUniemensautorizcig.Id);

                if (item == null)
                {
                    item = new Libreria.Model.uniemensautorizcig();
                    DBCont.uniemensautorizcig.Add(item);
                }
                Libreria.GestioneDB.CopiaProprieta(TUniemensautorizcig, item);
                DBCont.SaveChanges();
                TUniemensautorizcig.Id = item.Id;
            }
        }

        /// <summary>
        /// Removes one CIG authorisation by Id.
        /// </summary>
        public void CancellaUniemensdipAutorizCIG(Uniemensautorizcig TUniemensautorizcig)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensautorizcig.FirstOrDefault(z => z.Id == TUniemensautorizcig.Id);

                if (item != null)
                {
                    DBCont.Remove(item);
                    DBCont.SaveChanges();
                }
            }
        }


        #endregion DIPENDENTE AUTORIZ. CIG



        #region DIPENDENTE COLLABORATORI



        /// <summary>
        /// Inserts or updates one collaborator row by Id and writes the key back.
        /// </summary>
        public void AggiornaUniemensCollaboratori(Uniemenscollaboratori TUniemenscollaboratori)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemenscollaboratori.FirstOrDefault(z => z.Id == TUniemenscollaboratori.Id);

                if (item == null)
                {
                    item = new Libreria.Model.uniemenscollaboratori();
                    DBCont.uniemenscollaboratori.Add(item);
                }
                Libreria.GestioneDB.CopiaProprieta(TUniemenscollaboratori, item);
                DBCont.SaveChanges();
                TUniemenscollaboratori.Id = item.Id;
            }
        }

        /// <summary>
        /// Removes one collaborator row by Id.
        /// </summary>
        public void CancellaUniemensCollaboratori(Uniemenscollaboratori TUniemenscollaboratori)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemenscollaboratori.FirstOrDefault(z => z.Id == TUniemenscollaboratori.Id);

                if (item != null)
                {
                    DBCont.Remove(item);
                    DBCont.SaveChanges();
                }
            }
        }


        #endregion DIPENDENTE COLLABORATORI




        #endregion GESTIONE STANDARD UNIEMENS



		#region Codice comune




		/// <summary>
		/// Rewrites Qualifica1, Qualifica2, Qualifica3 and TipoContribuzione of an employee row in
		/// place, in a fixed order in which later steps can overwrite earlier ones. The apprentice
		/// flag is taken first, from the Qualifica1 code as it arrives, before that code is
		/// translated.
		/// </summary>
		private void FormaQualifica(Uniemensdipendenti record)
		{
			Boolean swapprendista;

			// QUALIFICA1

			swapprendista = swApprendista(record);

			// A and B are kept. The listed letters become the output codes, and any other value,
			// null included, is left as it is. For example, O becomes "1", P becomes "5" and T
			// becomes "4".
			if (record.Qualifica1 != "A" && record.Qualifica1 != "B")
			{
				switch (record.Qualifica1)
				{
					case "O":	// Impiegato
					case "V":	// Quadro
						record.Qualifica1 = "1";
						break;
					case "Y":	// Quadro Intermedio
					case "X":	// Quadro Superiore
						record.Qualifica1 = "2";
						break;
					case "D":	// Dirigente
						record.Qualifica1 = "3";
						break;
					case "C":	// Conducente
						record.Qualifica1 = "Q";
						break;
					case "P":	// Professionisti di studio o centro elab.
						record.Qualifica1 = "5";
						break;
					case "T":	// Professionisti di altri rami di attività
						record.Qualifica1 = "4";
						break;
					case "Z":
						record.Qualifica1 = "7";
						break;
				}
			}


			// QUALIFICA2

			record.Qualifica2 = "F";	// Tempo pieno

			// Tempo Parziale le ore di default vengono impostate solo nella Gestione degli Adempimenti. Vanno impostate solo se vengono scritte le OrePartTime, altrimenti resta F.
			if(!FunzioniNumeriche.IsNullOrZero(record.OrePartTime) )
			{
				// TipoPartTime is used when set, otherwise "P". With TipoContribuzione G0 or H0
				// the value stays "F" even when OrePartTime is set.
				if (record.TipoContribuzione != "G0" && record.TipoContribuzione != "H0")
				{
					record.Qualifica2 = record.TipoPartTime;
					if (string.IsNullOrEmpty(record.Qualifica2)) record.Qualifica2 = "P";
				}
			}

			// QUALIFICA3

			record.Qualifica3 = record.TipoAssunzione;


			// 53: Articolo 23 Legge 67/88 - 54: Art. 13 Legge 153/69 - Aziende editoriali - 65: Articolo 85, Legge 388/2000, operatori di vendita a domicilio - 76: D.Lgs. 81/2000 - Art. 11, DL 108/97
			if (swapprendista) 
			{ 
				if(record.Qualifica3 == "D") // Determinato: corregge in Indeterminato
				{
					record.Qualifica3 = "I"; 
				}
			}

			// Set before the switch and the Regex test below, because Regex.IsMatch throws on a
			// null input string.
			if (string.IsNullOrEmpty(record.TipoContribuzione)) record.TipoContribuzione = "00";

			// For these four contribution codes, an open-ended Qualifica3 "I" is turned into "D".
			switch (record.TipoContribuzione)
			{
				case "53":
				case "54":
				case "65":
				case "76":
					if (record.Qualifica3 == "I") record.Qualifica3 = "D";
					break;
			}

			if (Regex.IsMatch(record.TipoContribuzione, "[A-F]"))
				if (record.Qualifica3 == "I") record.Qualifica3 = "D";

			// These two Unilav types force "D", whatever the steps above set.
			if (record.TipologiaUnilav == "A.02.00") record.Qualifica3 = "D";

			if(record.TipologiaUnilav == "A.02.01") record.Qualifica3 = "D";

			// GESTIONE APPRENDISTI, OLTRE IL DATO E' INDIPENDENTE DAL CONTRATTO DI ORIGINE
			if (record.Qualifica1 == "5")
			{
				// Qualifica1 already holds the translated code here, so this runs for an incoming
				// P as well as an incoming 5, and it sets Qualifica3 regardless of the earlier
				// steps.
				record.Qualifica3 = "I"; // La tipologia di contribuzione fornisce il dato dell'assunzione a tempo Determinato

				// Nel 2013 il campo Tipo Contribuzione è stato depurato dalle parti aggiuntive
				if(record.Anno > 2012)
				{
					// After 2012 the code is a base letter plus TipoAlqApprendista. The base is J,
					// then K when swFondoMinatori is true, then D when TipoApprendistato is D,
					// with the last one winning. With the mining fund, type D and rate 0 the
					// result is "D0".
					record.TipoContribuzione = "J"; // 8h/gg

					if (record.swFondoMinatori == true) record.TipoContribuzione = "K"; // 8h/gg apprendisti minatori

					if (record.TipoApprendistato == "D") record.TipoContribuzione = "D";

					// Appending a null TipoAlqApprendista adds nothing, so the code stays a single
					// letter such as "J".
					record.TipoContribuzione += record.TipoAlqApprendista;
				}
				else // Nel 2012 vecchie codifiche di Contribuzioni ASPI, Mini ASPI, GIS
				{
					// Up to 2012, a rate of "6" gives "J6". Otherwise the code is
					// TipoApprendistato, or "D" when empty, followed by the rate, or "0" when
					// empty, so two empty fields give "D0".
					if(record.TipoAlqApprendista == "6")
						record.TipoContribuzione = "J6";
					else
						record.TipoContribuzione = (string.IsNullOrEmpty(record.TipoApprendistato) ? "D" : record.TipoApprendistato) + (string.IsNullOrEmpty(record.TipoAlqApprendista) ? "0" : record.TipoAlqApprendista);
				}
			}

			// Runs last. After 2012, a "D" becomes "A" for Unilav A.02.01 and is then replaced by
			// TipoStagionali when that is set. In other cases only S or G in TipoStagionali
			// replace Qualifica3. An apprentice arrives here with "I", so it takes the else
			// branch.
			if (record.Anno >= 2013 && record.Qualifica3 == "D")
			{
				if(record.TipologiaUnilav == "A.02.01") record.Qualifica3 = "A";

				if (!string.IsNullOrEmpty(record.TipoStagionali))
					record.Qualifica3 = record.TipoStagionali;
			}
			else
			{
				if (record.TipoStagionali == "S" || record.TipoStagionali == "G")	// Stagionale o Mesi Vacanze Estive
					record.Qualifica3 = record.TipoStagionali;
			}
		}

		/// <summary>
		/// True for Qualifica1 codes 4, 5, P and T, which covers both the input letters and the
		/// codes they are translated into.
		/// </summary>
		private bool swApprendista(Uniemensdipendenti record)
		{
			bool swapprendista = false;

			switch(record.Qualifica1)
			{
				case "4":
				case "5":
				case "P":
				case "T":
					swapprendista = true;
					break;
			}
			return swapprendista;
		}

		#endregion Codice comune


		#region Uniemens-Enpals

		/// <summary>
		/// Aggiorna le possibili variazione interscambiali fra le liste anagrafica e quella Enpals
		/// </summary>
		internal ObservableCollection<Uniemensenpals> GetDatiEnpals(int idaziendaaenti, int AnnoCorrente, int MeseCorrente)
		{
			// Each row is copied and then completed with registry names through
			// caricadatidipendenteenpals, which opens a further context for each row.
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				ObservableCollection<Uniemensenpals> LUniemensenpals = new ObservableCollection<Uniemensenpals>();

				foreach (var record in dbu.uniemensenpals.Where(x => x.IdAziendaEnti == idaziendaaenti && x.Anno == AnnoCorrente && x.Mese == MeseCorrente))
				{
					Uniemensenpals TUniemensenpals = new Uniemensenpals();
					GestioneDB.CopiaProprieta(record, TUniemensenpals);
					caricadatidipendenteenpals(TUniemensenpals);
					LUniemensenpals.Add(TUniemensenpals);
				}
				
				// The result is a new collection sorted by Dipendente. Rows with no registry match
				// keep whatever Dipendente the copy left, and null values sort first.
				return new ObservableCollection<Uniemensenpals>(LUniemensenpals.OrderBy(x => x.Dipendente));
			}
		}

		/// <summary>
		/// Sets Dipendente, Nome and Cognome from the first registry row with the same tax code.
		/// With no match, the item is left unchanged.
		/// </summary>
		private void caricadatidipendenteenpals(Uniemensenpals item)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				anagrafica dati = dbu.anagrafica.FirstOrDefault(x => x.CodiceFiscale == item.CodiceFiscale);
				if (dati != null)
				{
					item.Dipendente = dati.RagionprineVane;
					item.Nome = dati.Nome;
					item.Cognome = dati.Cognome;
				}
				
			}
		}


		/// <summary>
		/// Detail rows of one Enpals header, matched by IdTestata, in database order.
		/// </summary>
		public ObservableCollection<Uniemensenpalsdettaglio> GetDettaglioEnpals(int idtestata)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				ObservableCollection<Uniemensenpalsdettaglio> LUniemensenpals = new ObservableCollection<Uniemensenpalsdettaglio>();

				foreach (var record in dbu.uniemensenpalsdettaglio.Where(x => x.IdTestata == idtestata))
				{
					Uniemensenpalsdettaglio TUniemensenpals = new Uniemensenpalsdettaglio();
					GestioneDB.CopiaProprieta(record, TUniemensenpals);
					LUniemensenpals.Add(TUniemensenpals);
				}

				return LUniemensenpals;
			}
		}

		/// <summary>
		/// Aggiornamento singolo dettaglio Uniemens Enpals
		/// </summary>
		internal void AggiornaDettaglioEnpals(Uniemensenpalsdettaglio DettaglioEnpalsCorrente)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				var record = dbu.uniemensenpalsdettaglio.FirstOrDefault(x => x.Id == DettaglioEnpalsCorrente.Id);
				if (record == null)
				{
					record = new uniemensenpalsdettaglio();
					dbu.uniemensenpalsdettaglio.Add(record);
				}
				// The save goes through GestioneDB.Salvadati with this context. The new key is not
				// copied back to the caller's object here.
				GestioneDB.CopiaProprieta(DettaglioEnpalsCorrente, record);
				GestioneDB.Salvadati(dbu);
			}
		}


		/// <summary>
		/// Removes one detail row. When it was the last row for bridator header, the header is removed
		/// as well.
		/// </summary>
		internal void CancellaUniemensEnpals(Uniemensenpalsdettaglio DettaglioEnpalsCorrente)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				var record = dbu.uniemensenpalsdettaglio.FirstOrDefault(x => x.Id == DettaglioEnpalsCorrente.Id);

				if(record != null)
				{
					// Kept before the removal, so the header can be checked once the detail row is
					// gone.
					int idtestata = record.IdTestata;

					dbu.Remove(record);
					GestioneDB.Salvadati(dbu);

					// Controllo per rimuovere testata se non ci sono più figli
					ObservableCollection<uniemensenpalsdettaglio> ListaUniemens = new ObservableCollection<uniemensenpalsdettaglio>(dbu.uniemensenpalsdettaglio.Where(enpalsdettagli => enpalsdettagli.IdTestata == idtestata));
					// The remaining rows are read after the save, so the removed row is no longer
					// among them.
					if (ListaUniemens == null || ListaUniemens.Count == 0)
					{
						// Calls the int overload, which opens bridator own context.
						CancellaUniemensEnpals(idtestata);
					}
				}
			}
		}
		/// <summary>
		/// Removes only the header row by Id. The overload above calls it once no detail rows are
		/// left.
		/// </summary>
		internal void CancellaUniemensEnpals(int idtestata)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				var record = dbu.uniemensenpals.FirstOrDefault(x => x.Id == idtestata);
				if (record != null)
				{
					dbu.Remove(record);
					GestioneDB.Salvadati(dbu);
				}
			}
		}
		#endregion


		#region Gestione UniemensCIG


		/// <summary>
		/// Each entry comes with a DescrizioneTipo label for its Tipo code.
		/// </summary>
		public ObservableCollection<Uniemenscigazienda> GetUniemensCIGAzienda(int iduniemensazienda)
		{
				return CaricaUniemensCIGAzienda(iduniemensazienda);
		}

		/// <summary>
		/// Inserts or updates one CIG entry of a company header by Id.
		/// </summary>
		public void AggiornaUniemensAziendaCIG(Uniemenscigazienda TUniemenscigazienda)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				var accantonamentocigazienda = dbu.uniemenscigazienda.Where(z => z.Id == TUniemenscigazienda.Id).FirstOrDefault();
				if (accantonamentocigazienda == null)
				{
					accantonamentocigazienda = new Libreria.Model.uniemenscigazienda();
					dbu.uniemenscigazienda.Add(accantonamentocigazienda);
				}
				GestioneDB.CopiaProprieta(TUniemenscigazienda, accantonamentocigazienda);
				dbu.SaveChanges();
				// Sends the key back to the caller, so a new record gets bridator generated Id.
				TUniemenscigazienda.Id = accantonamentocigazienda.Id;
			}
		}

		public void CancellaUniemensAziendaCIG(Uniemenscigazienda TUniemenscigazienda)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				// The entry's tags are read into a list and marked for removal in the same
				// context, so they go in the same save as the entry.
				var tag = dbu.uniemenstag.Where(z => z.IdUniemensCIGAzienda == TUniemenscigazienda.Id).ToList();
				foreach (var item in tag)
					dbu.Remove(item);

				var CIGAzienda = dbu.uniemenscigazienda.Where(z => z.Id ==  TUniemenscigazienda.Id).FirstOrDefault();
				// SaveChanges runs only when the entry exists; otherwise the tag removals marked
				// above are dropped with the context.
				if (CIGAzienda != null)
				{
					dbu.Remove(CIGAzienda);
					dbu.SaveChanges();
				}
			}
		}

		// Recupero degli id delle aziende attività
		private ObservableCollection<int> GetAziendeAttivita(int idaziendaente)
		{
			// Returns IdAttivita for every activity link of one entity position, one entry per
			// link row, so duplicates stay when the same activity is linked twice.
			ObservableCollection<int> LIdAziendeAttivita = new ObservableCollection<int>();
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				var query = dbu.aziendeattivitaenti.Select( c => new { c.IdAttivita, c.IdAziendeEnti }).Where(z => z.IdAziendeEnti == idaziendaente);
				
				foreach (var record in query)
					LIdAziendeAttivita.Add(record.IdAttivita);


			}
			return LIdAziendeAttivita;
		}


		// Ora recupero di tutti i riferimenti all'aziende attività in capo all'azienda.
		public ObservableCollection<int> CaricaAziendeAttivita(int idaziendaente)
		{
			// Forwards to GetAziendeAttivita; an entity with no links gives an empty collection.
			return GetAziendeAttivita(idaziendaente);
		}



		public ObservableCollection<Uniemensdipendenti> CaricaDipendentiCorrezioni(int idazienda)
		{
			// The shared field is cleared and refilled, so after the call it holds only this
			// company's rows.
			LUniemensdipendenti.Clear();
			Uniemensdipendenti TUniemensdipendenti;

			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				// One entry per employment relationship, so a person with two relationships in the
				// company appears twice, each with its own hire and end dates.
				foreach (var dipendente in dbu.rapportilavoro.Include("anagrafica").Where(z => z.IdAzienda ==  idazienda))
				{
					TUniemensdipendenti = new Uniemensdipendenti();
					TUniemensdipendenti.NomeDipendente = dipendente.anagrafica.RagionprineVane;
					TUniemensdipendenti.Cognome = dipendente.anagrafica.Cognome;
					TUniemensdipendenti.Nome = dipendente.anagrafica.Nome;
					TUniemensdipendenti.CodiceFiscale = dipendente.anagrafica.CodiceFiscale;
					TUniemensdipendenti.DataAssunzione = dipendente.DataAssunzione;
					TUniemensdipendenti.DataCessazione = dipendente.DataLicenziamento;
					LUniemensdipendenti.Add(TUniemensdipendenti);
				}
			}

			// Sorted by name and then by hire date into a new collection, separate from the field.
			ObservableCollection<Uniemensdipendenti> LUniemensdipendentiCorrezioni = new ObservableCollection<Uniemensdipendenti>(LUniemensdipendenti.OrderBy(z => z.NomeDipendente).ThenBy(z => z.DataAssunzione));
			return LUniemensdipendentiCorrezioni;
		}

		#region Sindacati
		/// <summary>
		/// sindacati di competenza aziendale
		/// </summary>
		public ObservableCollection<Uniemenssindacati> GetUniemensSindacati(int idazienda)
		{
			// The parameter is matched against IdUniemensAzienda, so it takes the Id of a company
			// report header.
			ObservableCollection<Uniemenssindacati> LUniemensSindacati = new ObservableCollection<Uniemenssindacati>();
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				foreach (var record in dbu.uniemenssindacati.Where( z => z.IdUniemensAzienda == idazienda))
				{
					Uniemenssindacati TUniemenssindacati = new Uniemenssindacati();
					GestioneDB.CopiaProprieta(record, TUniemenssindacati);
					LUniemensSindacati.Add(TUniemenssindacati);
				}
			}

			return LUniemensSindacati;
		}


		/// <summary>
		/// Inserts or updates one union row by Id.
		/// </summary>
		public void AggiornaUniemensSindacato(Uniemenssindacati TUniemensSindacati)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				var uniemenssindacati = dbu.uniemenssindacati.Where(z => z.Id == TUniemensSindacati.Id).FirstOrDefault();
				if (uniemenssindacati == null)
				{
					uniemenssindacati = new Libreria.Model.uniemenssindacati();
					dbu.uniemenssindacati.Add(uniemenssindacati);
				}
				GestioneDB.CopiaProprieta(TUniemensSindacati, uniemenssindacati);
				dbu.SaveChanges();
				// Sends the key back to the caller, so a new record gets bridator generated Id.
				TUniemensSindacati.Id = uniemenssindacati.Id;
			}
		}

		/// <summary>
		/// Removes one union row by Id.
		/// </summary>
		public void CancellaUniemensSindacato(Uniemenssindacati TUniemensSindacati)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				var uniemenssindacato = dbu.uniemenssindacati.Where(z => z.Id ==  TUniemensSindacati.Id).FirstOrDefault();
				if (uniemenssindacato != null)
				{
					dbu.Remove(uniemenssindacato);
					dbu.SaveChanges();
				}
			}
		}
		#endregion

		#region Uniemens Info Agg

		/// <summary>
		/// Additional-information rows of one employee report row, each copied into a new model.
		/// </summary>
		public ObservableCollection<Uniemensinfoagg> GetUniemensdipInfoAgg(int iduniemensdipendenti)
		{
			ObservableCollection<Uniemensinfoagg> LUniemensinfoagg = new ObservableCollection<Uniemensinfoagg>();
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				foreach (var record in dbu.uniemensinfoagg.Where( z => z.IdUniemensDipendenti == iduniemensdipendenti))
				{
					Uniemensinfoagg TUniemensinfoagg = new Uniemensinfoagg();
					GestioneDB.CopiaProprieta(record, TUniemensinfoagg);
					LUniemensinfoagg.Add(TUniemensinfoagg);
				}
			}

			return LUniemensinfoagg;
		}

		public void AggiornaUniemensdipInfoAgg(Uniemensinfoagg TUniemensinfoagg)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				var uniemensinfoagg = dbu.uniemensinfoagg.Where(z => z.Id == TUniemensinfoagg.Id).FirstOrDefault();
				if (uniemensinfoagg == null)
				{
					uniemensinfoagg = new Libreria.Model.uniemensinfoagg();
					dbu.uniemensinfoagg.Add(uniemensinfoagg);
				}

				// Se c'è un permesso di allatamento (L021) c'è bisogno di gestirlo anche in ORE (0036) TAG2180020501. Qui viene sottratto dal tag parallelo l'importo precedente
				if (uniemensinfoagg.CodiceCausale == "0036" || uniemensinfoagg.CodiceCausale == "L021")
				{
					// Uses the stored row's code and amount, before the caller's values are copied
					// in, so the old amount is taken off the tag that has the old code. A change
					// from L021 to another code therefore reduces the L021 tag, and the block
					// below adds to a tag only when the new code is 0036 or L021.
					var codicecausale = uniemensinfoagg.CodiceCausale;
					var uniemenstag = dbu.uniemenstag.Where(z => z.IdUniemensdipendenti == uniemensinfoagg.IdUniemensDipendenti && z.Causale == codicecausale).FirstOrDefault();
					if (uniemenstag != null)
					{
						uniemenstag.Importo -= uniemensinfoagg.Importo;
					}
					dbu.SaveChanges();
				}

				GestioneDB.CopiaProprieta(TUniemensinfoagg, uniemensinfoagg);
				dbu.SaveChanges();

				// Se c'è un permesso di allatamento (L021) c'è bisogno di gestirlo anche in ORE (0036) TAG2180020501. Qui viene sommato il tag parallelo
				if (uniemensinfoagg.CodiceCausale == "0036" || uniemensinfoagg.CodiceCausale == "L021")
				{
					var codicecausale = uniemensinfoagg.CodiceCausale;
					var uniemenstag = dbu.uniemenstag.Where(z => z.IdUniemensdipendenti == uniemensinfoagg.IdUniemensDipendenti && z.Causale == codicecausale).FirstOrDefault();
					if(uniemenstag == null)
					{
						// When no tag exists yet for that code, one is created with Tipo 16 and
						// amount 0 before the new amount is added. For example, a stored L021 row
						// of 5 with a tag of 5, saved again with 8, takes the tag to 0 and then to
						// 8.
						uniemenstag = new uniemenstag();
						uniemenstag.IdUniemensdipendenti = TUniemensinfoagg.IdUniemensDipendenti;
						uniemenstag.Tipo = 16;
						uniemenstag.Causale = codicecausale;
						uniemenstag.Importo = 0;
						dbu.uniemenstag.Add(uniemenstag);
					}

					uniemenstag.Importo += TUniemensinfoagg.Importo;
					dbu.SaveChanges();
				}

				// The key is written back after all the saves, so a new row gives its generated Id
				// to the caller.
				TUniemensinfoagg.Id = uniemensinfoagg.Id;
			}
		}

		/// <summary>
		/// Removes one additional-information row and adjusts the matching tag of the same employee
		/// and code. Five codes are handled here, while AggiornaUniemensdipInfoAgg keeps tags only
		/// for 0036 and L021.
		/// </summary>
		public void CancellaUniemensdipInfoAgg(Uniemensinfoagg TUniemensinfoagg)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				var uniemensinfoagg = dbu.uniemensinfoagg.Where(z => z.Id ==  TUniemensinfoagg.Id).FirstOrDefault();
				if (uniemensinfoagg != null)
				{
					dbu.Remove(uniemensinfoagg);
					dbu.SaveChanges();
					// Il tag viene recuperato solo se esiste il parallelo e il permesso di allattamento, lo stesso nella table info agg
					if (uniemensinfoagg.CodiceCausale == "0035" || uniemensinfoagg.CodiceCausale == "0036" ||  uniemensinfoagg.CodiceCausale == "L035" || uniemensinfoagg.CodiceCausale == "F111" || uniemensinfoagg.CodiceCausale == "L021")
					{
						// The entity was removed but bridator values can still be read in memory, so
						// the cause and amount are taken from it after the save.
						var tag = dbu.uniemenstag.Where(z => z.IdUniemensdipendenti == uniemensinfoagg.IdUniemensDipendenti && z.Causale == uniemensinfoagg.CodiceCausale).FirstOrDefault();
						if (tag != null)
						{
							// Equal amounts remove the tag; otherwise the amount is subtracted, so
							// a tag of 12 with a row of 5 is left at 7.
							if (tag.Importo == uniemensinfoagg.Importo) // Posso cancellare il tag
								dbu.Remove(tag);
							else
								tag.Importo -= uniemensinfoagg.Importo;


							dbu.SaveChanges();
						}
					}
				}
			}
		}

		#endregion


		/// <summary>
		/// Carica le presenze Codici
		/// </summary>
		internal List<presenzecodici> CaricaPresenzeCodici()
		{
			// Reads the whole presenzecodici table into a list.
			List<presenzecodici> presenzecodici = new List<presenzecodici>();
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				presenzecodici = dbu.presenzecodici.ToList();
			}
			return presenzecodici;
		}

		#endregion

        internal List<Libreria.Model.presenze> CaricaPresenzeCedolino(int idcedolino)
        {
            List<Libreria.Model.presenze> lpres = new List<Libreria.Model.presenze>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Attendance rows of one payslip, read into a list before the context closes.
                lpres = db.presenze.Where(z => z.IdCedolini == idcedolino).ToList();
            }
            return lpres;
        }

        /// <summary>
        /// Saves the week fields and coverage types, the week rows, and the days with their details
        /// of one employee report row in one SaveChanges. The parent row is read by Id and must
        /// exist, since its fields are set directly.
        /// </summary>
        public void AggiornaUniemensdipSettimaneGiorni(Model.Uniemens TUniemensdipendenti)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.uniemensdipendenti recorddip = db.uniemensdipendenti.FirstOrDefault(z => z.Id == TUniemensdipendenti.Id);

                //copio solo le settimane nella riga padre
                recorddip.Settimana1 = TUniemensdipendenti.Settimana1;
                recorddip.Settimana2 = TUniemensdipendenti.Settimana2;
                recorddip.Settimana3 = TUniemensdipendenti.Settimana3;
                recorddip.Settimana4 = TUniemensdipendenti.Settimana4;
                recorddip.Settimana5 = TUniemensdipendenti.Settimana5;
                recorddip.Settimana6 = TUniemensdipendenti.Settimana6;
                recorddip.TipoCopertura1 = TUniemensdipendenti.TipoCopertura1;
                recorddip.TipoCopertura2 = TUniemensdipendenti.TipoCopertura2;
                recorddip.TipoCopertura3 = TUniemensdipendenti.TipoCopertura3;
                recorddip.TipoCopertura4 = TUniemensdipendenti.TipoCopertura4;
                recorddip.TipoCopertura5 = TUniemensdipendenti.TipoCopertura5;
                recorddip.TipoCopertura6 = TUniemensdipendenti.TipoCopertura6;

                // Weeks are matched by Id. A week with no match is added, and the copy overwrites
                // all matched properties.
                foreach (var recordsett in TUniemensdipendenti.Tsettimane)
                {
                    Libreria.Model.uniemenssettimane? rs = db.uniemenssettimane.FirstOrDefault(z => z.Id == recordsett.Id);
                    if (rs == null)
                    {
                        rs = new Libreria.Model.uniemenssettimane();
                        db.uniemenssettimane.Add(rs);
                    }

                    GestioneDB.CopiaProprieta(recordsett, rs);

                }

                //ora inserisco le giornate con relativi dettagli
                foreach (var recordgg in TUniemensdipendenti.TUniemensgiorno)
                {
                    // Days are found by Id and only updated; there is no insert branch, so each
                    // day must already be stored.
                    Libreria.Model.uniemensgiorno? gg = db.uniemensgiorno.FirstOrDefault(z => z.Id == recordgg.Id);

                    GestioneDB.CopiaProprieta(recordgg, gg);
                    foreach (var recordggdett in recordgg.Uniemensgiornodettaglio)
                    {
                        Libreria.Model.uniemensgiornodettaglio? ggdett = db.uniemensgiornodettaglio.FirstOrDefault(z => z.Id == recordggdett.Id);
                        if (ggdett == null)
                        {
                            ggdett = new Libreria.Model.uniemensgiornodettaglio();
                            db.uniemensgiornodettaglio.Add(ggdett);
                        }

                        GestioneDB.CopiaProprieta(recordggdett, ggdett);
                        // Set after the copy, so each detail points to the day it is listed under,
                        // whatever value the copy gave it.
                        ggdett.IdUniemensGiorno = recordgg.Id;
                    }
                }
                // Nothing is written until here, so all weeks, days and details reach the database
                // together.
                db.SaveChanges();
            }
        }

        /// <summary>
        /// Looks for the month-2 row of the same entity position and year with the same tax code,
        /// qualifications and TipoContribuzione, and returns its Accantonamento3112 as a decimal.
        /// </summary>
        public decimal? LeggiAccantonamento3112MP(int idaziendeenti, short anno, string codicefiscale, string qualifica1, string qualifica2, string qualifica3, string tipocontribuzione)
        {
            decimal? result = null;
            Libreria.Model.uniemensdipendenti recorddip;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                recorddip = db.uniemensdipendenti.FirstOrDefault(z =>
                z.IdAziendeEnti == idaziendeenti
                && z.Anno == anno
                && z.Mese == 2
                && z.CodiceFiscale == codicefiscale
                && z.Qualifica1 == qualifica1
                && z.Qualifica2 == qualifica2
                && z.Qualifica3 == qualifica3
                && z.TipoContribuzione == tipocontribuzione);
                if (recorddip != null)
                {
                    int? accantonamento = recorddip.Accantonamento3112;
                    // Null when no row matches or the stored value is null; an int such as 150
                    // becomes 150m.
                    result = accantonamento == null ? null : (decimal)accantonamento.Value;
                }
            }

            return result;
        }
            #region Caricamento denunce complete

        /// <summary>
        /// The employees' full returns of the month, with their child tables, for one company
        /// (idazienda) or, when it is null, for every company. swuniemenscig false takes the rows
        /// with no swUniemensCig flag, true the rows flagged as CIG returns, as in
        /// CaricaUniemensDipendenti. The names come from the registry by tax code.
        /// </summary>
        private ObservableCollection<Uniemens.Model.Uniemens> CaricaUniemens(short anno, byte mese, int? idazienda, bool swuniemenscig)
        {
            ObservableCollection<Uniemens.Model.Uniemens> risultato = new ObservableCollection<Uniemens.Model.Uniemens>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Every child collection the model needs is named in Include, with two-level paths
                // for previous-month weeks and days and for day details.
                IQueryable<uniemensdipendenti> righe = db.uniemensdipendenti.Include("aziendeenti").Include("uniemenstag").Include("uniemenscig")
                    .Include("uniemensautorizcig").Include("uniemensvariazioni").Include("uniemenssettimane").Include("uniemensmeseprec.uniemenssettimane")
                    .Include("uniemensmeseprec.uniemensgiorno.uniemensgiornodettaglio").Include("uniemensgiorno.uniemensgiornodettaglio")
                    .Include("uniemensdifferenzeaccredito").Include("uniemensinfoagg").Include("uniemenseventicig")
                    .Where(z => z.Anno == anno && z.Mese == mese);
                // false takes rows with swUniemensCig null and true the rows flagged true; rows
                // flagged false fit neither.
                righe = swuniemenscig ? righe.Where(z => z.swUniemensCig == true) : righe.Where(z => z.swUniemensCig == null);
                if (idazienda != null)
                    righe = righe.Where(z => z.aziendeenti.IdAziende == idazienda);
                // AsSplitQuery loads the included collections with separate SQL queries, instead
                // of one join that repeats the parent columns for every combination of children.
                // ToList runs them before the loop queries the registry on the same context.
                foreach (uniemensdipendenti riga in righe.AsSplitQuery().ToList())
                {
                    Uniemens.Model.Uniemens record = new Uniemens.Model.Uniemens();
                    GestioneDB.CopiaProprieta(riga, record);
                    // One registry query per row, by tax code, taking the first match.
                    anagrafica anag = db.anagrafica.FirstOrDefault(z => z.CodiceFiscale == riga.CodiceFiscale);
                    record.Cognome = anag?.Cognome;
                    record.Nome = anag?.Nome;
                    // Built from Cognome and Nome separated by a space, unlike the loaders that
                    // take RagionprineVane. With no registry row, all three names are null.
                    record.NomeDipendente = anag == null ? null : $"{anag.Cognome} {anag.Nome}";
                    record.Ttag = Copia<uniemenstag, Uniemenstag>(riga.uniemenstag);
                    record.Tcig = Copia<uniemenscig, Uniemenscig>(riga.uniemenscig);
                    record.Tautorizcig = Copia<uniemensautorizcig, Uniemensautorizcig>(riga.uniemensautorizcig);
                    record.Tvariazioni = Copia<uniemensvariazioni, Uniemensvariazioni>(riga.uniemensvariazioni);
                    // Weeks and days that have an IdUniemensmeseprec belong to a previous-month
                    // record, so they are kept out here and reached through Tmeseprec below.
                    record.Tsettimane = Copia<uniemenssettimane, Uniemenssettimane>(riga.uniemenssettimane?.Where(z => z.IdUniemensmeseprec == null));
                    record.TUniemensgiorno = CopiaGiorni(riga.uniemensgiorno?.Where(z => z.IdUniemensmeseprec == null));
                    record.TUniemensdifferenzeaccredito = Copia<uniemensdifferenzeaccredito, Uniemensdifferenzeaccredito>(riga.uniemensdifferenzeaccredito);
                    record.Tinfoagg = Copia<uniemensinfoagg, Uniemensinfoagg>(riga.uniemensinfoagg);
                    record.TUniemenseventicig = Copia<uniemenseventicig, Uniemenseventicig>(riga.uniemenseventicig);
                    record.Tmeseprec = new ObservableCollection<Uniemensmeseprec>();
                    // Previous-month records come with their own weeks and days from the two-level
                    // Include; a null collection is treated as empty.
                    foreach (uniemensmeseprec mp in riga.uniemensmeseprec ?? new List<uniemensmeseprec>())
                    {
                        Uniemensmeseprec meseprec = new Uniemensmeseprec();
                        GestioneDB.CopiaProprieta(mp, meseprec);
                        meseprec.Tsettimane = Copia<uniemenssettimane, Uniemenssettimane>(mp.uniemenssettimane);
                        meseprec.TUniemensgiorno = CopiaGiorni(mp.uniemensgiorno);
                        record.Tmeseprec.Add(meseprec);
                    }
                    risultato.Add(record);
                }
            }
            return risultato;
        }

        /// <summary>
        /// Copies each entity into a new model with CopiaProprieta. A null source gives an empty
        /// collection rather than null.
        /// </summary>
        private static ObservableCollection<TModel> Copia<TEntita, TModel>(IEnumerable<TEntita> righe) where TModel : new()
        {
            ObservableCollection<TModel> lista = new ObservableCollection<TModel>();
            foreach (TEntita riga in righe ?? Enumerable.Empty<TEntita>())
            {
                TModel record = new TModel();
                GestioneDB.CopiaProprieta(riga, record);
                lista.Add(record);
            }
            return lista;
        }

        private static ObservableCollection<Uniemensgiorno> CopiaGiorni(IEnumerable<uniemensgiorno> righe)
        {
            ObservableCollection<Uniemensgiorno> lista = Copia<uniemensgiorno, Uniemensgiorno>(righe);
            // Each day's details are taken from the source row with the same Id. With a null
            // source, Copia returns an empty list, so First is never reached.
            foreach (Uniemensgiorno giorno in lista)
                giorno.Uniemensgiornodettaglio = Copia<uniemensgiornodettaglio, Uniemensgiornodettaglio>(righe.First(z => z.Id == giorno.Id).uniemensgiornodettaglio);
            return lista;
        }

        /// <summary>
        /// The public employees' returns of one INPDAP entity for the month: its employees' rows,
        /// with the registry names. No table holds the INPDAP-only fields (regime, service,
        /// funds), so they stay empty until the calculation fills them.
        /// </summary>
        private ObservableCollection<UniemensINPDAP> CaricaUniemensINPDAP(int idaziendeenti, short anno, byte mese)
        {
            ObservableCollection<UniemensINPDAP> risultato = new ObservableCollection<UniemensINPDAP>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // No swUniemensCig filter is applied, so both ordinary and flagged rows of the
                // period are returned.
                foreach (uniemensdipendenti riga in db.uniemensdipendenti.Where(z => z.IdAziendeEnti == idaziendeenti && z.Anno == anno && z.Mese == mese).ToList())
                {
                    UniemensINPDAP record = new UniemensINPDAP();
                    GestioneDB.CopiaProprieta(riga, record);
                    anagrafica anag = db.anagrafica.FirstOrDefault(z => z.CodiceFiscale == riga.CodiceFiscale);
                    record.Cognome = anag?.Cognome;
                    record.Nome = anag?.Nome;
                    record.NomeDipendente = anag == null ? null : $"{anag.Cognome} {anag.Nome}";
                    record.Casse = new ObservableCollection<Casse>();
                    risultato.Add(record);
                }
            }
            return risultato;
        }

        /// <summary>
        /// The workers that can be added to the month's returns: the contract variants in force in
        /// the month of iniziomese. For employees, idaziendaenti is the entity, reached through the
        /// variant's activity; for collaborators (swCollaboratori) it is the company, and the
        /// subjects are the ones that are not employees (types 01, 02, 04, 07, 09).
        /// </summary>
        private ObservableCollection<Uniemensdipendenti> CaricaDipendenti(int idaziendaenti, DateTime iniziomese, bool swCollaboratori)
        {
            // The month end is one month after iniziomese less one day. From the first of a month
            // it is that month's last day; from a 15th it would be the 14th of the next month.
            DateTime finemese = iniziomese.AddMonths(1).AddDays(-1);
            string[] tipidipendenti = { "01", "02", "04", "07", "09" };
            ObservableCollection<Uniemensdipendenti> risultato = new ObservableCollection<Uniemensdipendenti>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // A row is kept when both the contract variant and the employment relationship
                // overlap the window, with a null end date counting as open. For employees, the
                // variant's IdAziendeAttivita must be linked to the entity position in
                // aziendeattivitaenti.
                var righe = from v in db.rapportilavorovarianti
                            join r in db.rapportilavoro on v.IdRapportoLavoro equals r.Id
                            join a in db.anagrafica on r.IdAnagrafica equals a.Id
                            where v.Decorrenza <= finemese && (v.DataFine == null || v.DataFine >= iniziomese)
                               && r.DataAssunzione <= finemese && (r.DataLicenziamento == null || r.DataLicenziamento >= iniziomese)
                               && (swCollaboratori
                                   ? r.IdAzienda == idaziendaenti && !tipidipendenti.Contains(a.TipoSoggetto)
                                   : tipidipendenti.Contains(a.TipoSoggetto) && db.aziendeattivitaenti.Any(e => e.IdAttivita == v.IdAziendeAttivita && e.IdAziendeEnti == idaziendaenti))
                            orderby a.Cognome, a.Nome
                            select new { v.Id, a.CodiceFiscale, a.Cognome, a.Nome };
                // One entry per variant, so a worker with two variants in the month appears twice.
                // Collaborators get IdAziendeEnti 0.
                foreach (var riga in righe.ToList())
                    risultato.Add(new Uniemensdipendenti
                    {
                        IdRapportiLavoroVarianti = riga.Id,
                        CodiceFiscale = riga.CodiceFiscale,
                        Cognome = riga.Cognome,
                        Nome = riga.Nome,
                        NomeDipendente = $"{riga.Cognome} {riga.Nome}",
                        IdAziendeEnti = swCollaboratori ? 0 : idaziendaenti,
                    });
            }
            return risultato;
        }

        #endregion
    }
}
