/*
 * Reads payroll data through LibreriaDBContext and returns it as observable model collections:
 * studios with their professionals, a company's activities linked to a given ente, employees and
 * employment variants, payslips with their DMAG rows, and grouped anagraphic selections. Each
 * public Carica method either delegates to a private Get method or does its own work, and every
 * query opens its own context and copies results into fresh model objects before the context is
 * disposed. CaricaDMAGSostStampa builds one print record per employee and year by filling
 * month-numbered properties through reflection. The only state kept between calls is the LAziende
 * collection.
 */
using System.Collections.ObjectModel;
using Dmag.Model;
using System;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaPaghe.DataAccess;
using Microsoft.EntityFrameworkCore;
using Libreria.GestioneTabelle;
using anagrafica = Libreria.Model.anagrafica;
using System.Windows;
using System.Data;
using GestioneAnagrafica.DataAccess;

namespace Dmag.DataAccess
{
    public partial class DmagProvider
    {
        /// <summary>
        /// CaricaAziende hands out this same collection instance, so changes made by one caller are
        /// seen by every later caller.
        /// </summary>
        private ObservableCollection<Aziende> LAziende;
        #region Metodi Private
        /// <summary>
        /// Builds one Studio per studio row, each with bridator professionals copied from the included
        /// rows; the context is disposed before returning, so the result holds plain copies only.
        /// </summary>
        private ObservableCollection<Studio> GetStudio()
        {
            ObservableCollection<Model.Studio> Result = new ObservableCollection<Model.Studio>();

            Result.Clear();
            using (var dbContext = new LibreriaDBContext())
            {
                // The Include paths load each studio's anagrafica, its professionals and each
                // professional's anagrafica in the same query, so l.anagrafica and p.anagrafica
                // can be read during iteration.
                foreach (var l in (dbContext.studio.Include("studioprofessionisti").Include("anagrafica").Include("studioprofessionisti.anagrafica")))
                {
                    Studio Studio = new Studio();

                    Studio.Id = l.Id;
                    Studio.RagionprineVane = l.anagrafica.RagionprineVane;
                    Studio.Professionista = new ObservableCollection<Professionista>();

                    // A studio with no professionals still gets an empty Professionista collection
                    // rather than null.
                    foreach (var p in l.studioprofessionisti)
                    {
                        Professionista Professionista = new Professionista()
                        {
                            Id = p.Id,
                            RagionprineVane = p.anagrafica.RagionprineVane,
                            CodiceFiscale = p.anagrafica.CodiceFiscale,
                            TipoProfessionista = p.TipoProfessionista,
                        };

                        Studio.Professionista.Add(Professionista);
                    }

                    Result.Add(Studio);
                }
            }

            return Result;
        }

        private ObservableCollection<SelezioniAnagrafiche> GetSelezioniAnagrafiche()
        {
            // Returns the flat list of all selection rows, headers and members alike;
            // CaricaSelezioniAnagrafiche does the grouping.
            return GestioneDB.CaricaDati<SelezioniAnagrafiche, Libreria.Model.selezionianagrafiche>();
        }
        #endregion

        #region Metodi Pubblici
        public ObservableCollection<Tabelle> GetTipiIndirizzi()
        {
            // Delegates to GestoreTabelle.GetTabelle with a fixed argument and returns its
            // collection unchanged.
            return GestoreTabelle.GetTabelle(8);
        }
        #endregion

        /// <summary>
        /// Returns the Ids of the company's activities that have at least one aziendeattivitaenti
        /// link to the given ente. For example, if company 5 has activities 10 and 11 and only 11
        /// is linked to ente 3, the result is [11]; with no links the result is empty.
        /// </summary>
        private ObservableCollection<int> GetAziendeAttivita(int idazienda, int idaziendaente)
        {
            ObservableCollection<int> Result = new ObservableCollection<int>();

            using (var dbContext = new LibreriaDBContext())
            {
                // The nested Select keeps only the links to the requested ente, and the company
                // filter comes after the projection because the anonymous type still carries
                // IdAziende.
                var attivita = dbContext.aziendeattivita
                    .Select(c => new
                    {
                        c.Id,
                        c.IdAziende,
                        AziendeAttivitaEnti = c.aziendeattivitaenti
                            .Select(z => new { z.IdAziendeEnti })
                            .Where(z => z.IdAziendeEnti == idaziendaente)
                    })
                    .Where(z => z.IdAziende == idazienda);

                foreach (var a in attivita)
                {
                    // An activity whose filtered link list is empty is dropped here, which is what
                    // restricts the result to activities tied to the ente.
                    if (a.AziendeAttivitaEnti.Count() > 0)
                        Result.Add(a.Id);
                }
            }

            return Result;
        }
        //Prende i cedolini e li carica nel model Dmag.Model.Cedolini
        private ObservableCollection<Dmag.Model.Cedolini> GetCaricaCedolini(int idrapportolavorovarianti, int meseinizio, int mesefine)
        {
            ObservableCollection<Dmag.Model.Cedolini> CollectionCedolini = new ObservableCollection<Model.Cedolini>();
            using (LibreriaDBContext contesto = new LibreriaDBContext())
            {
                // meseinizio and mesefine are compared with MeseCompetenza, an integer in
                // year-and-month form such as 202403; amounts from cedolinipiede are summed per
                // payslip, so a payslip with several footer rows yields one total for each field.
                var cedolini = contesto.cedolini.Where(c => c.IdRapportoLavoroVarianti == idrapportolavorovarianti && c.cedolinitipi.MeseCompetenza >= meseinizio && c.cedolinitipi.MeseCompetenza <= mesefine)
                                       .Select(c => new
                                       {
                                           MeseCompetenza = c.cedolinitipi.MeseCompetenza,
                                           GiorniAnf = c.GiorniAnf,
                                           GiorniLavorati = c.GiorniLavorati,
                                           OreLavorate = c.OreLavorate,
                                           GiorniRetribuiti = c.GiorniRetribuiti,
                                           RetribuzioneTeorica = c.RetribuzioneTeorica,
                                           NMC = c.rapportilavorovarianti.contratti.NumeroMensilita,
                                           TipoContribuzione = c.rapportilavorovarianti.qualifiche.TipoContribuzione,
                                           DAComuneLavoro = c.rapportilavorovarianti.aziendeattivita.DAComuneLavoro,
                                           ImponibilprineVane = c.cedolinipiede.Sum(z => z.ImponibilprineVane),
                                           PercentualePartTime = (int)c.PercentualePartTime,
                                           AnfCorrente = c.cedolinipiede.Sum(z => z.AnfCorrente),
                                           AnfArretrati = c.cedolinipiede.Sum(z => z.AnfArretrati),
                                           EntiBilateraliContributiAzienda = c.cedolinipiede.Sum(z => z.EntiBilateraliContributiAzienda),
                                           ContributoSolidarietaPrevCompl = c.cedolinipiede.Sum(z => z.ContributoSolidarietaPrevCompl),
                                           AccantonamentoTFRPrevCompl = c.cedolinipiede.Sum(z => z.AccantonamentoTfrFondo),
                                           ContributoIVSTFRPrevCompl = c.cedolinipiede.Sum(z => z.ContributoIvsTfrFondo),
                                           AliquotaRiduzioneL1902015 = c.cedolinipiede.Sum(z => z.AliquotaRiduzioneL1902015),
                                           Cedolinieventicalcoli = c.cedolinieventicalcoli.Select(z => new
                                           {
                                               DataInizio = z.cedolinieventi.DataInizio,
                                               DataFine = z.cedolinieventi.DataFine,
                                               Tipo = z.cedolinieventi.Tipo,
                                               AssenzaLavoro = z.AssenzaLavoro,
                                               ImportoIndennita = z.ImportoIndennita,
                                               ImportoIntegrazione = z.ImportoIntegrazione,
                                               DifferenzeAccredito = z.DifferenzeAccredito
                                           }),
                                           CedoliniDmag = c.cedolinidmag.Select(z => new
                                           {
                                               Comune = z.Comune,
                                               GiorniLavorati = z.GiorniLavorati,
                                               OreLavorate = z.OreLavorate,
                                               Retribuzione = z.Retribuzione,
                                               IdAziendeEntiReferenteUnico = z.IdAziendeEntiReferenteUnico,
                                               CodiceFiscale = z.aziendeentireferenteunico.CodiceFiscale,
                                               Cida = z.aziendeentireferenteunico == null ? 0 : z.aziendeentireferenteunico.Cida
                                           })
                                       });
                foreach (var c in cedolini)
                {
                    var cedolino = new Dmag.Model.Cedolini();
                    // Fills the model from the projected row; the fields set below are computed or
                    // overwrite what this copy produced.
                    Libreria.GestioneDB.CopiaProprieta(c, cedolino);
                    // A payslip without worked days is reported as 0 rather than null.
                    if (cedolino.GiorniLavorati == null) cedolino.GiorniLavorati = 0;
                    // Year and month come from the digits of MeseCompetenza: 202403 gives Anno
                    // 2024 from the first four characters and Mese 3 from the next two.
                    cedolino.Anno = Convert.ToInt32(c.MeseCompetenza.ToString().Substring(0,4));
                    cedolino.Mese = Convert.ToInt32(c.MeseCompetenza.ToString().Substring(4, 2));
                    // Both child collections are created here, after the property copy, and are
                    // filled item by item from the projected sequences below.
                    cedolino.Cedolinieventicalcoli = new ObservableCollection<Model.Cedolinieventicalcoli>();
                    cedolino.CedoliniDmag = new ObservableCollection<Model.CedoliniDmag>();
                    // Derived from the summed TFR accrual and IVS contribution to the pension fund
                    // by FunzioniNumeriche.SottraiValore.
                    cedolino.AccantonamentoTfrFP = FunzioniNumeriche.SottraiValore(c.AccantonamentoTFRPrevCompl, c.ContributoIVSTFRPrevCompl);
                    //Prendo solo gli eventi di salario mensile, indennità e dovuto. Tutto il resto non lo uso
                    foreach (var e in c.Cedolinieventicalcoli)
                    {
                        // The comparison is case-sensitive, so any other code, lower case
                        // included, is left out of the payslip.
                        if (e.Tipo == "M" || e.Tipo == "I" || e.Tipo == "D") 
                        {
                            var evento = new Dmag.Model.Cedolinieventicalcoli();
                            Libreria.GestioneDB.CopiaProprieta(e,evento);
                            cedolino.Cedolinieventicalcoli.Add(evento);
                        }
                    }
                    foreach (var q in c.CedoliniDmag)
                    {
                        //Passo le righe di dmag, di solito è una riga INPS per cedolino, tranne nel caso si utilizzasse il secondo INPS ex WinF24.
                        //La preferenza è quella di cambiare l'id_aziendeenti_referente
                        var rigadmag = new Dmag.Model.CedoliniDmag();
                        Libreria.GestioneDB.CopiaProprieta(q, rigadmag);
                        cedolino.CedoliniDmag.Add(rigadmag);
                    }
                    CollectionCedolini.Add(cedolino);
                }
            }
            return CollectionCedolini; 
        }

        

        /// <summary>
        /// Lists the company's employments for one year: those without a dismissal date and those
        /// dismissed between 1 January and 31 December of that year. Hire date is not checked, so
        /// an employment starting after the year still appears if it has no dismissal date.
        /// </summary>
        private ObservableCollection<RapportoLavoroVarianti> GetCaricaDipendenti(int idazienda, int anno)
        {
            DateTime datainizioanno = new DateTime(anno, 1, 1);
            DateTime datafineanno = new DateTime(anno, 12, 31);

            ObservableCollection<RapportoLavoroVarianti> lDatiAggregatiAuto = new ObservableCollection<RapportoLavoroVarianti>();

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                var r = from c in ctx.rapportilavoro
                        where c.IdAzienda == idazienda && ((c.DataLicenziamento == null) || (c.DataLicenziamento >= datainizioanno && c.DataLicenziamento <= datafineanno))
                        select new RapportoLavoroVarianti
                        {
                            // IdRapportoLavoro receives the anagrafica Id, not the employment Id,
                            // matching CaricaDMAGSostStampa, which compares IdAnagrafica with
                            // Dipendente.IdRapportoLavoro.
                            Id = c.Id,
                            IdRapportoLavoro = c.anagrafica.Id,
                            Progressivo = c.ProgressivoAssunzione,
                            RagionprineVane = c.anagrafica.RagionprineVane,
                            CodiceFiscale = c.anagrafica.CodiceFiscale,
                            DataNascita = c.anagrafica.DataNascita,
                        };

                // Each row carries the employment Id, so Distinct only merges rows that are
                // identical in every projected value.
                foreach (var el in r.OrderBy(z => z.CodiceFiscale).Distinct())
                {
                    RapportoLavoroVarianti res = new RapportoLavoroVarianti();
                    // Copies each row into a new instance so the returned objects are separate
                    // from the query's materialized ones.
                    GestioneDB.CopiaProprieta(el, res);
                    lDatiAggregatiAuto.Add(res);
                }
            }

            return lDatiAggregatiAuto;
        }

        /// <summary>
        /// The variants of one activity that overlap the quarter, of the declaration's type: OTD
        /// for employments with a planned end date, OTI for the others (as CaricaDMAGSostStampa
        /// tells them apart). Ordered by tax code, then start date.
        /// </summary>
        private ObservableCollection<RapportoLavoroVarianti> GetRapportoLavoroVarianti(int idaziendeattivita, string tipodenuncia, DateTime iniziotrimestere, DateTime finetrimestre)
        {
            // Any value other than exactly "OTD", including null or "otd", selects the OTI
            // variants.
            bool otd = tipodenuncia == "OTD";
            ObservableCollection<RapportoLavoroVarianti> Result = new ObservableCollection<RapportoLavoroVarianti>();
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Overlap test example: for a quarter from 1 April to 30 June, a variant starting
                // 15 March with no DataFine is kept, one ending 31 March is not, and one starting
                // 1 July is not.
                var varianti = ctx.rapportilavorovarianti.Where(v => v.IdAziendeAttivita == idaziendeattivita
                        && v.Decorrenza <= finetrimestre && (v.DataFine == null || v.DataFine >= iniziotrimestere)
                        && (v.rapportilavoro.DataTerminePrevista != null) == otd)
                    .Select(v => new RapportoLavoroVarianti
                    {
                        Id = v.Id,
                        IdAziendeAttivita = v.IdAziendeAttivita,
                        IdRapportoLavoro = v.IdRapportoLavoro,
                        Decorrenza = v.Decorrenza,
                        DataFine = v.DataFine,
                        TipoAssunzione = v.rapportilavoro.DataTerminePrevista != null ? "D" : "I",
                        TipoContrattoAgricoli = v.TipoContrattoAgricoli,
                        CategoriaContrattoAgricoli = v.CategoriaContrattualeAgricoli,
                        AreaAgricoli = v.AreaAgricoli,
                        LivelloAgricoli = v.LivelloAgricoli,
                        OreSettimanaliContrattuali = v.OreSettimanali,
                        Progressivo = v.rapportilavoro.ProgressivoAssunzione,
                        CodiceFiscale = v.rapportilavoro.anagrafica.CodiceFiscale,
                        Cognome = v.rapportilavoro.anagrafica.Cognome,
                        Nome = v.rapportilavoro.anagrafica.Nome,
                        DataNascita = v.rapportilavoro.anagrafica.DataNascita,
                        Sesso = v.rapportilavoro.anagrafica.Sesso,
                        LuogoNascita = v.rapportilavoro.anagrafica.LuogoNascita,
                        RagionprineVane = v.rapportilavoro.anagrafica.RagionprineVane
                    })
                    .OrderBy(z => z.CodiceFiscale).ThenBy(z => z.Decorrenza);
                // The query is deferred, so it must be enumerated here while the context is still
                // open.
                foreach (var v in varianti)
                    Result.Add(v);
            }
            return Result;
        }

        /// <summary>
        /// Returns the LAziende field directly without querying the database.
        /// </summary>
        public ObservableCollection<Aziende> CaricaAziende()
        {
            return LAziende;
        }

        /// <summary>
        /// This and the other Carica wrappers open a new context on each call and return a new
        /// collection.
        /// </summary>
        public ObservableCollection<Studio> CaricaStudio()
        {
            return GetStudio();
        }

        public ObservableCollection<int> CaricaAziendeAttivita(int idazienda, int idaziendaente)
        {
            return GetAziendeAttivita(idazienda, idaziendaente);
        }

        public ObservableCollection<RapportoLavoroVarianti> CaricaRapportoLavoroVarianti(int idaziendeattivita, string tipodenuncia, DateTime iniziotrimestere, DateTime finetrimestre)
        {
            return GetRapportoLavoroVarianti(idaziendeattivita, tipodenuncia, iniziotrimestere, finetrimestre);
        }

        public ObservableCollection<Cedolini> CaricaCedolini(int idrapportolavorovarianti, int meseinizio, int mesefine)
        {
            return GetCaricaCedolini(idrapportolavorovarianti, meseinizio, mesefine);
        }

        public ObservableCollection<SelezioniAnagrafiche> CaricaSelezioniAnagrafiche()
        {
            //Selezioni Anagrafiche mergiate ai selezioniAnagraficheDettaglio
            ObservableCollection<SelezioniAnagrafiche> lselezioni = GetSelezioniAnagrafiche();

            ObservableCollection<SelezioniAnagrafiche> l = new ObservableCollection<SelezioniAnagrafiche>();

            // Rows with IdSelezioniAnagrafiche 0 are headers; each gets its own empty detail list
            // and only headers are returned.
            foreach (var record in lselezioni.Where(z => z.IdSelezioniAnagrafiche == 0))
            {
                record.SelezioniAnagraficheDettaglio = new ObservableCollection<int>();
                l.Add(record);
            }

            // Nonzero rows are members pointing at their header's Id. Headers must all be
            // collected first, otherwise a member seen before bridator header would be dropped. A
            // member whose header is absent is skipped by the null-conditional; a null
            // IdAnagrafica throws on .Value.
            foreach (var record in lselezioni.Where(z => z.IdSelezioniAnagrafiche != 0))
            {
                // Linear search over the headers for each member. Example: headers 4 and 7 with
                // members (4, anagrafica 100), (7, 200) and (9, 300) give 4 -> [100] and 7 ->
                // [200], and the member pointing at 9 is ignored.
                SelezioniAnagrafiche? r = l.Where(z => z.Id == record.IdSelezioniAnagrafiche).FirstOrDefault();

                r?.SelezioniAnagraficheDettaglio.Add(record.IdAnagrafica.Value);
            }

            return l;
        }

        public ObservableCollection<RapportoLavoroVarianti> CaricaDipendenti(int idazienda, int anno)
        {
            return GetCaricaDipendenti(idazienda, anno);
        }
        /// <summary>
        /// Builds the print record for TDMAGSost.Dipendente in TDMAGSost.Anno; if no employment of
        /// that person was hired by the end of the year, the new, empty DMAGSostStampa is returned.
        /// </summary>
        public DMAGSostStampa CaricaDMAGSostStampa(DMAGSost TDMAGSost)
        {
            var Risultato = new DMAGSostStampa();
            int MeseInizio, MeseFine;
            // Bounds in the same year-and-month form as MeseCompetenza: for 2023 they are 202301
            // and 202312.
            MeseInizio = TDMAGSost.Anno * 100 + 1;
            MeseFine = TDMAGSost.Anno * 100 + 12;
            using (var Db = new LibreriaDBContext())
            {
                var T1 = Db.rapportilavoro;
                var T2 = Db.rapportilavorovarianti;
                // Only payslips of the requested year take part, so variants with no payslip that
                // year contribute nothing to the month columns.
                var T3 = Db.cedolini.Where(z => z.cedolinitipi.MeseCompetenza >= MeseInizio && z.cedolinitipi.MeseCompetenza <= MeseFine);
                // One row per payslip, with the cedolinipiede amounts summed and the month of
                // competence kept for the column choice below.
                var Query2 = (from Tced in T3
                    select new
                    {
                        IdCedolini = Tced.Id,
                        Tced.IdRapportoLavoroVarianti,
                        Tced.cedolinitipi.MeseCompetenza,
                        Tced.GiorniAnf,
                        Tced.GiorniLavorati,
                        ImponibilprineVane = Tced.cedolinipiede.Sum(z2 => z2.ImponibilprineVane),
                        AnfCorrente = Tced.cedolinipiede.Sum(z2 => z2.AnfCorrente),
                        AnfArretrati = Tced.cedolinipiede.Sum(z2 => z2.AnfArretrati)
                    });
                // Groups each employment with its variants, and each variant with that year's
                // payslips. Both joins are group joins, so an employment without variants or a
                // variant without payslips still appears with an empty list. The final filter
                // keeps every employment of the requested person.
                var Query1 =
                    T1.GroupJoin(
                        from Trlv in T2
                        join Tcedolini in Query2 on Trlv.Id equals Tcedolini.IdRapportoLavoroVarianti into listacedolini
                        select new
                        {
                            Trlv.IdRapportoLavoro,
                            Trlv.TipoContrattoAgricoli,
                            Trlv.AreaAgricoli,
                            Qualifica = Trlv.LivelloAgricoli,
                            Categoria = Trlv.CategoriaContrattualeAgricoli,
                            listacedolini
                        },
                        Trl => Trl.Id,
                        Trapportolavorovarianti => Trapportolavorovarianti.IdRapportoLavoro,
                        (Trl, listavarianti) => new
                        {
                            IdAnagrafica = Trl.anagrafica.Id,
                            CodiceFiscaleDipendente = Trl.anagrafica.CodiceFiscale,
                            Trl.DataAssunzione,
                            DataCessazione = Trl.DataLicenziamento,
                            TipoAssunzione = Trl.DataTerminePrevista != null ? "D" : "I",
                            Trl.ProgressivoAssunzione,
                            CognomeDipendente = Trl.anagrafica.Cognome,
                            NomeDipendente = Trl.anagrafica.Nome,
                            DataNascitaDipendente = Trl.anagrafica.DataNascita,
                            SessoDipendente = Trl.anagrafica.Sesso,
                            ComuneNascitaDipendente = Trl.anagrafica.LuogoNascita,
                            ComuneResidenzaDipendente = Trl.anagrafica.LocalitaLegale,
                            CapResidenzaDipendente = Trl.anagrafica.CapLegale,
                            listavarianti
                        })
                    .Where(z => z.IdAnagrafica == TDMAGSost.Dipendente.IdRapportoLavoro);
                // MinValue and null mark "not set yet" for the two dates gathered across all of
                // the person's employments.
                DateTime DataMinimaAssunzione = DateTime.MinValue;
                DateTime? DataMinimaCessazione = null;
                // Only employments hired in or before the year are used. Each one copies its
                // values over Risultato, and with no ordering in the query, when a person has
                // several employments the order of these overwrites is not fixed by this code.
                foreach (var record in Query1.Where(z => z.DataAssunzione.Year <= TDMAGSost.Anno))
                {
                    GestioneDB.CopiaProprieta(record, Risultato);
                    // The stored birthplace code is left-padded with zeros to four characters
                    // before it is compared, so "501" is looked up as "0501".
                    var DatiComuneNascita = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(z =>
                        z.CodiceCatastale == record.ComuneNascitaDipendente.PadLeft(4, '0'));
                    Risultato.ComuneNascitaDipendente = DatiComuneNascita.Descrizione;
                    Risultato.ProvinciaNascitaDipendente = DatiComuneNascita.CodiceAuto;

                    // Keeps the earliest hire date: the first record sets it and any later,
                    // earlier date replaces it.
                    if (DataMinimaAssunzione == DateTime.MinValue)
                        DataMinimaAssunzione = record.DataAssunzione;
                    if (record.DataAssunzione < DataMinimaAssunzione)
                        DataMinimaAssunzione = record.DataAssunzione;

                    // Keeps the latest set dismissal date: with 31/03/2023 and 30/09/2023 the
                    // result is 30/09/2023. A record without a dismissal date leaves the value
                    // already stored unchanged.
                    if (!DataMinimaCessazione.HasValue && !record.DataCessazione.IsNullOrZero())
                        DataMinimaCessazione = record.DataCessazione;
                    if (!record.DataCessazione.IsNullOrZero() && record.DataCessazione.Value > DataMinimaCessazione)
                        DataMinimaCessazione = record.DataCessazione;


                    if (!record.DataNascitaDipendente.IsNullOrZero())
                        Risultato.DataNascitaDipendente = record.DataNascitaDipendente.Value.ToString("dd/MM/yyyy");
                    Risultato.ProgressivoAssunzione = record.ProgressivoAssunzione.ToString();
                    // Same rule as TipoAssunzione: employments with a planned end date are OTD,
                    // all others OTI.
                    if (record.TipoAssunzione == "D")
                        Risultato.TipoDenunciaOTD = "OTD";
                    else
                        Risultato.TipoDenunciaOTD = "OTI";
                    foreach (var variante in record.listavarianti)
                    {
                        // Set once per variant, so the value of the last variant visited is the
                        // one kept.
                        Risultato.Categoria = variante.Categoria.ToString();
                        Risultato.Qualifica = variante.Qualifica;
                        foreach (var riga in variante.listacedolini)
                        {
                            // The month number comes from the last two digits of MeseCompetenza:
                            // 202307 % 100 = 7, formatted "07". Property names such as "Mese07",
                            // "TipoContratto071" and "Giorni072" are built from it. DMAGSostStampa
                            // must expose these names for months 01 to 12 with suffixes 1 and 2,
                            // and renaming them breaks at run time, not at compile time.
                            int Meseinteresse = riga.MeseCompetenza % 100;
                            Risultato.GetType().GetProperty("Mese" + Meseinteresse.ToString("00"))
                                .SetValue(Risultato, InfoGlobali.DescrizioneMese(Meseinteresse), null);
                            Risultato.GetType().GetProperty("TipoContratto" + Meseinteresse.ToString("00") + "1")
                                .SetValue(Risultato, variante.TipoContrattoAgricoli, null);
                            // Suffix 1 is the ordinary pay line, marked "O"; suffix 2 below is the
                            // ANF line, marked "A".
                            Risultato.GetType().GetProperty("TipoRetribuzione" + Meseinteresse.ToString("00") + "1")
                                .SetValue(Risultato, "O", null);
                            // The cast to int drops any fractional part, so 21.5 worked days are
                            // printed as "21".
                            if (!riga.GiorniLavorati.IsNullOrZero())
                                Risultato.GetType().GetProperty("Giorni" + Meseinteresse.ToString("00") + "1")
                                    .SetValue(Risultato, ((int)riga.GiorniLavorati.Value).ToString(), null);
                            // The summed amount is turned into text with ToString under the
                            // current culture.
                            if (!riga.ImponibilprineVane.IsNullOrZero())
                                Risultato.GetType().GetProperty("Retribuzioni" + Meseinteresse.ToString("00") + "1")
                                    .SetValue(Risultato, riga.ImponibilprineVane.ToString(), null);
                            // The ANF line is written only when a payslip has both ANF days and a
                            // current ANF amount.
                            if (!riga.GiorniAnf.IsNullOrZero() && !riga.AnfCorrente.IsNullOrZero())
                            {
                                Risultato.GetType().GetProperty("TipoContratto" + Meseinteresse.ToString("00") + "2")
                                    .SetValue(Risultato, variante.TipoContrattoAgricoli, null);
                                Risultato.GetType().GetProperty("TipoRetribuzione" + Meseinteresse.ToString("00") + "2")
                                    .SetValue(Risultato, "A", null);
                                if (!riga.GiorniAnf.IsNullOrZero())
                                    Risultato.GetType().GetProperty("Giorni" + Meseinteresse.ToString("00") + "2")
                                        .SetValue(Risultato, riga.GiorniAnf.Value.ToString(), null);
                                if (!riga.AnfCorrente.IsNullOrZero())
                                    Risultato.GetType().GetProperty("Retribuzioni" + Meseinteresse.ToString("00") + "2")
                                        .SetValue(Risultato, riga.AnfCorrente.ToString(), null);
                            }
                        }
                    }

                    // These dates are formatted after each record, so after the loop they reflect
                    // every employment processed.
                    if (DataMinimaAssunzione != DateTime.MinValue)
                        Risultato.DataAssunzione = DataMinimaAssunzione.ToString("dd/MM/yyyy");
                    if (!DataMinimaCessazione.IsNullOrZero())
                        Risultato.DataCessazione = DataMinimaCessazione.Value.ToString("dd/MM/yyyy");
                }
            }

            return Risultato;
        }
    }
}
