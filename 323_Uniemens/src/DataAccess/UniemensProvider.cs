using Libreria.DataContext;
using Libreria.DataContext.Concrete;
using Libreria.GestioneTabelle;
using Libreria.Main;
using Libreria.Model;
using Libreria.ToolsCalendario;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Uniemens.Model;

namespace Uniemens.DataAccess
{
    public partial class UniemensProvider
    {
        #region Variabili

        private ObservableCollection<Uniemens.Model.Aziende> LAziende;
        private ObservableCollection<Uniemens.Model.Studio> LStudio;
        private ObservableCollection<Uniemens.Model.Codicidm> LCodiciDM;
        private ObservableCollection<Uniemens.Model.Uniemensdipendenti> LUniemensdipendenti;

        #endregion Variabili

        #region Costruttore

        public UniemensProvider()
        {
            LAziende = new ObservableCollection<Uniemens.Model.Aziende>();
            LStudio = new ObservableCollection<Uniemens.Model.Studio>();
            LCodiciDM = new ObservableCollection<Uniemens.Model.Codicidm>();
            LUniemensdipendenti = new ObservableCollection<Model.Uniemensdipendenti>();

            // Legal-form lookup table, loaded once here and used for every company in the loop
            // below.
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
                foreach (var item in lAziende)
                {
                    Uniemens.Model.Aziende aziende = new Model.Aziende();

                    // Copy the shared columns first; the explicit assignments that follow then
                    // overwrite or fill what the anagrafica and studio links supply.
                    Libreria.GestioneDB.CopiaProprieta(item.azienda, aziende);
                    aziende.Id = item.azienda.Id;
                    aziende.RagionprineVane = item.anagrafica.RagionprineVane;
                    aziende.CodiceFiscale = item.anagrafica.CodiceFiscale;
                    aziende.IdStudio = item.azienda.Studio;
                    aziende.CAP = item.anagrafica.CapLegale;
                    // ISTAT takes the Atecofin2025 code of the first activity row; with no
                    // activities or an empty code it is an empty string, never null.
                    aziende.ISTAT = item.attivita?.Count() > 0 && !string.IsNullOrEmpty(item.attivita?.FirstOrDefault().Atecofin2025) ? item.attivita?.FirstOrDefault().Atecofin2025 : string.Empty;

                    // FormaGiuridica comes in as the numeric Id of a row in table 109 and is
                    // swapped for that row's Codice. A non-numeric value, or an Id with no
                    // matching row, is left as it was.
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

                    // Each list is created even when there are no source rows, so callers get an
                    // empty list, not null.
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
                    aziende.AziendeEnti = new List<Aziendeenti>();
                    // Only rows of type 1215, or of type 1216 with no DAComune, end up in
                    // AziendeEnti; type 1216 rows that have a DAComune are left out entirely.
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
                    aziende.PosizioniEnpals = new List<Aziendeenti>();
                    // Type 1218 rows go to PosizioniEnpals, kept apart from AziendeEnti. The type
                    // filters do not overlap, so no row appears in both lists.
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

                foreach (Studio itemstudio in lStudio)
                {
                    Uniemens.Model.Studio stu = new Studio();
                    // Copied into a fresh instance, so the stored list holds objects separate from
                    // those the query produced.
                    Libreria.GestioneDB.CopiaProprieta(itemstudio, stu);
                    LStudio.Add(stu);
                }
            }
            // This replaces the empty collection created at the top of the constructor.
            LCodiciDM = Libreria.GestioneDB.CaricaDatiFiles<Codicidm, Libreria.Model.codicidm>();
        }

        #endregion Costruttore

        #region Metodi

        public ObservableCollection<Model.Aziende> GetAziende() => LAziende;

        #region Uniemens azienda

        /// <summary>
        /// Returns the stored declaration for one agency position and month, or null when no row
        /// matches. Tags, wage-subsidy entries and union lists stay null, not empty, when they have
        /// no rows.
        /// </summary>
        private Uniemensazienda CaricaUniemensAzienda(int idaziendeenti, short anno, byte mese)
        {
            Uniemensazienda lUniemensAzienda = null;
            using (LibreriaDBContext ldb = new LibreriaDBContext())
            {
                // When several rows share the same position, year and month, only the first one
                // returned is used.
                uniemensazienda Tuniemensazienda = ldb.uniemensazienda.FirstOrDefault(z => z.IdAziendeEnti == idaziendeenti && z.Anno == anno && z.Mese == mese);
                if (Tuniemensazienda != null)
                {
                    lUniemensAzienda = new Uniemensazienda();
                    Libreria.GestioneDB.CopiaProprieta(Tuniemensazienda, lUniemensAzienda);
                    // All tags of the declaration are read in one query, then split in memory
                    // between company-level tags and tags belonging to a wage-subsidy entry.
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

                        if (lUniemensAzienda.Ttag == null)
                            lUniemensAzienda.Ttag = new ObservableCollection<Model.Uniemenstag>();
                        lUniemensAzienda.Ttag.Add(TUniemenstag);
                    }

                    #endregion Tag azienda

                    #region CIGAzienda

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

                        // A tag whose IdUniemensCIGAzienda matches no loaded entry is attached
                        // nowhere.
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

                    foreach (uniemenssindacati itemUniemenssindacati in (from c in ldb.uniemenssindacati
                                                                         where c.IdUniemensAzienda == lUniemensAzienda.Id
                                                                         select c))
                    {
                        if (lUniemensAzienda.UniemensSindacati == null)
                            lUniemensAzienda.UniemensSindacati = new ObservableCollection<Model.Uniemenssindacati>();

                        Uniemenssindacati sind = new Uniemenssindacati();
                        // The generic types are spelled out because the source and target class
                        // names differ only in case.
                        Libreria.GestioneDB.CopiaProprieta<Libreria.Model.uniemenssindacati, Model.Uniemenssindacati>(itemUniemenssindacati, sind);
                        lUniemensAzienda.UniemensSindacati.Add(sind);
                    }
                    #endregion Sindacati
                }
            }
            return lUniemensAzienda;
        }

        #endregion Uniemens azienda

        #endregion Metodi
    }
}
