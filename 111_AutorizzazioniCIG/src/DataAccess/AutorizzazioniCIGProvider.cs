/*
 * Reads and writes CIG authorizations, their detail rows and SR41 rows, and builds the employee,
 * event and control data that the requests and checks need. Each method opens its own
 * LibreriaDBContext and disposes it before returning. The only shared state is the company list
 * loaded by the constructor and the authorization collection that CaricaAutorizzazioniCIG clears
 * and refills on every call. Events are tied to a position through the activity's
 * aziendeattivitaenti links and to a month through the payroll type's yyyymm MeseCompetenza. Tipo
 * "A" on an authorization marks a granted authorization and Tipo "T" a ticket. The static helpers
 * PercentualePartTime, MediaPartTime, ControllaTicket and CalcolaSgravio do only arithmetic and
 * make no database calls.
 */
using AutorizzazioniCIG.Model;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace AutorizzazioniCIG.DataAccess
{
    public partial class AutorizzazioniCIGProvider
    {
        /// <summary>
        /// Filled once by the constructor. GetAziende hands out this same instance on every call,
        /// so the list reflects the database only as it stood when the provider was built.
        /// </summary>
        private ObservableCollection<Aziende> LAziende;
        /// <summary>
        /// The one collection that every call to CaricaAutorizzazioniCIG clears and refills. A
        /// reference returned by an earlier call therefore changes its contents when the next load
        /// runs.
        /// </summary>
        private ObservableCollection<Autorizzazionicig> LAutorizzazioniCIG;

        /// <summary>
        /// Builds the company list with a query as soon as the provider is created, so constructing
        /// the provider needs a working database connection.
        /// </summary>
        public AutorizzazioniCIGProvider()
        {
            // Both collections start empty so that neither field is null, even though LAziende is
            // replaced a few lines below.
            LAziende = new ObservableCollection<Aziende>();
            LAutorizzazioniCIG = new ObservableCollection<Autorizzazionicig>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Each company is joined to its registry row with an inner join, so a company with
                // no anagrafica row is left out. The studio is joined with into/DefaultIfEmpty, a
                // left join, so a company with no studio is still listed.
                LAziende = new ObservableCollection<Aziende>(from aziende in DNROC.aziende
                                                             join anagrafica in DNROC.anagrafica on aziende.IdAnagrafica equals anagrafica.Id
                                                             join studio in DNROC.studio on aziende.Studio equals studio.Id into gs
                                                             from studio in gs.DefaultIfEmpty()
                                                             select new Aziende
                                                             {
                                                                 // ISTAT takes Atecofin2025 from the first activity
                                                                 // with TipoPaghe "P", and an empty string when that
                                                                 // value is empty. AziendeEnti keeps only the
                                                                 // positions with TipoEnte 1215 whose Matricola is
                                                                 // longer than four characters.
                                                                 Id = aziende.Id,
                                                                 Codice = aziende.Codice,
                                                                 RagionprineVane = anagrafica.RagionprineVane,
                                                                 CodiceFiscale = anagrafica.CodiceFiscale,
                                                                 IdStudio = studio.Id,
                                                                 CAP = anagrafica.CapLegale,
                                                                 ISTAT = string.IsNullOrEmpty(aziende.aziendeattivita.Where(z => z.TipoPaghe=="P").FirstOrDefault().Atecofin2025) ? string.Empty : aziende.aziendeattivita.Where(z => z.TipoPaghe == "P").FirstOrDefault().Atecofin2025,
                                                                 AziendeEnti = (from z in aziende.aziendeenti where z.TipoEnte == 1215 && z.Matricola.Length>4 select new Aziendeenti { Id = z.Id, Matricola = z.Matricola, Descrizione = z.Descrizione,swEsclusioneInvio=z.swEsclusioneInvio }).ToList()
                                                             });
            }
            return;
        }

        /// <summary>
        /// Loads the authorizations of one position, year and month into the shared
        /// LAutorizzazioniCIG. Each authorization gets its detail rows, filled with the employee's
        /// name, fiscal code and event dates taken from the linked payroll event.
        /// </summary>
        private ObservableCollection<Autorizzazionicig> CaricaAutorizzazioniCIG(int idaziendaentecorrente, int anno, int mese)
        {
            // Clears the list before filling it, so the result holds only this position and month
            // and never the previous load.
            LAutorizzazioniCIG.Clear();
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // A single query projects each authorization together with its details, their
                // event dates and the employee's registry through cedolini, rapportilavorovarianti
                // and rapportilavoro.
                var queryble = from autorizzazionicig in DNROC.autorizzazionicig
                               where autorizzazionicig.IdAziendeEnti == idaziendaentecorrente && autorizzazionicig.Anno == anno && autorizzazionicig.Mese == mese
                               select new
                               {
                                   autorizzazione = autorizzazionicig,
                                   dettagli = from dettagli in autorizzazionicig.autorizzazionecigdettaglio
                                       select new
                                       {
                                           dettagli.cedolinieventicalcoli.cedolinieventi.DataInizio,
                                           dettagli.cedolinieventicalcoli.cedolinieventi.DataFine,
                                           Dipendente = dettagli.cedolinieventicalcoli.cedolini.rapportilavorovarianti.rapportilavoro.anagrafica,
                                           dettaglio = dettagli
                                       }
                               };
                // Materializes the query before the loop, so everything is read while the context
                // is still open.
                var LAutorizzazioniCIGtmp = queryble.ToList();
                foreach (var record in LAutorizzazioniCIGtmp)
                {
                    // Authorizations are merged by NumeroAutorizzazione. Only the first row with a
                    // given number adds bridator details. Later rows with the same number within this
                    // company, year and month are skipped, details included.
                    Autorizzazionicig autorizzazione = LAutorizzazioniCIG.FirstOrDefault(z => z.NumeroAutorizzazione == record.autorizzazione.NumeroAutorizzazione);
                    if (autorizzazione == null)
                    {
                        autorizzazione = new Autorizzazionicig();
                        // Builds a new model object instead of returning the entity, so the caller
                        // works on a copy that is detached from the context.
                        Libreria.GestioneDB.CopiaProprieta(record.autorizzazione, autorizzazione);
                        autorizzazione.AutorizzazioneCIGDettaglio = new ObservableCollection<Autorizzazionecigdettaglio>();
                        LAutorizzazioniCIG.Add(autorizzazione);
                        foreach (var dettaglio in record.dettagli)
                        {
                            Autorizzazionecigdettaglio recorddettaglio = new Autorizzazionecigdettaglio();
                            Libreria.GestioneDB.CopiaProprieta(dettaglio.dettaglio, recorddettaglio);
                            // ImportoANF and TrattenutaPensionati are converted with
                            // Convert.ToInt32 for the model, and only when they are set. Aggiorna
                            // casts them back to short when it saves.
                            if (dettaglio.dettaglio.ImportoANF != null) recorddettaglio.ImportoANF = Convert.ToInt32(dettaglio.dettaglio.ImportoANF);
                            if (dettaglio.dettaglio.TrattenutaPensionati != null) recorddettaglio.TrattenutaPensionati = Convert.ToInt32(dettaglio.dettaglio.TrattenutaPensionati);
                            recorddettaglio.Dipendente = dettaglio.Dipendente.RagionprineVane;
                            recorddettaglio.CodiceFiscale = dettaglio.Dipendente.CodiceFiscale;
                            recorddettaglio.DataInizio = dettaglio.DataInizio;
                            // The cast needs every linked event to have a DataFine, because
                            // casting a null nullable DateTime throws InvalidOperationException.
                            recorddettaglio.DataFine = (DateTime)(dettaglio.DataFine);
                            autorizzazione.AutorizzazioneCIGDettaglio.Add(recorddettaglio);
                        }
                    }
                }
            }
            // Returns the shared field itself, not a copy.
            return LAutorizzazioniCIG;
        }

        /// <summary>
        /// The company's activities as Tabelle rows. The activity's Codice becomes IdTabella and
        /// its Id stays Id. An unknown company gives an empty collection.
        /// </summary>
        private ObservableCollection<Tabelle> CaricaAziendeAttivita(int idazienda)
        {
            var lapp = new ObservableCollection<Tabelle>();
            IQueryable<Tabelle> query;
            using (var DNROC = new LibreriaDBContext())
            {
                query = from c in DNROC.aziendeattivita
                        where c.IdAziende == idazienda
                        select new Tabelle
                        {
                            Id = c.Id,
                            IdTabella = c.Codice,
                            Descrizione = c.Descrizione
                        };
                // The collection is built inside the using block, because the IQueryable can no
                // longer be enumerated once the context is disposed.
                lapp = new ObservableCollection<Tabelle>(query);
            }
            return lapp;
        }

        /// <summary>
        /// Returns the list the constructor loaded, without a new query.
        /// </summary>
        public ObservableCollection<Aziende> GetAziende()
        {
            return LAziende;
        }
        /// <summary>
        /// The public Get… methods below only pass their arguments to the private loaders with the
        /// same meaning.
        /// </summary>
        public ObservableCollection<Autorizzazionicig> GetCaricaAutorizzazioniCIG(int idaziendaentecorrente, int anno, int mese)
        {
            return CaricaAutorizzazioniCIG(idaziendaentecorrente, anno, mese);
        }
        public ObservableCollection<Evase> GetCaricaEventiCigEvasi(int idaziendacorrente)
        {
            return CaricaEventiCIGEvase(idaziendacorrente);
        }
        public ObservableCollection<Inevase> GetCaricaEventiCigInevasi()
        {
            return CaricaEventiCIGInevase();
        }
        public ObservableCollection<AppoggioEventi> GetCaricaEventi(int idaziendaentecorrente, int anno, int mese,Autorizzazionicig autorizzazionecig, int idaziendaattivitacorrente, Tabelle tipoeventocorrente)
        {
            return CaricaEventi(idaziendaentecorrente,anno,mese,autorizzazionecig ,idaziendaattivitacorrente, tipoeventocorrente);
        }
        public ObservableCollection<Tabelle> GetCaricaAziendeAttivita(int idazienda)
        {
            return CaricaAziendeAttivita(idazienda);
        }
        /// <summary>
        /// Saves an in-memory authorization. Its detail rows and its SR41 rows with null or zero
        /// Tipo are always rewritten in full. SR41 rows with any other Tipo are updated in place,
        /// or added when missing.
        /// </summary>
        public void Aggiorna(Autorizzazionicig TAutorizzazionicig)
        {
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // One query reads the stored authorization together with the Ids of its details
                // and of its untyped SR41 rows. Those Ids drive the deletions below.
                var ris = (from autorizzazionicig in DNROC.autorizzazionicig
                           where autorizzazionicig.Id == TAutorizzazionicig.Id
                           select new
                           {
                               autorizzazionicig,
                               IdDettagli = (from autorizzazionicigdettaglio in autorizzazionicig.autorizzazionecigdettaglio
                                             select autorizzazionicigdettaglio.Id),
                               IdSr41 = from autorizzazionicigsr41 in autorizzazionicig.autorizzazionicigsr41
                                        where autorizzazionicigsr41.Tipo == null || autorizzazionicigsr41.Tipo==0
                                        select autorizzazionicigsr41.Id
                           }).FirstOrDefault();

                // With no stored row for this Id, a new authorization is added. Otherwise bridator
                // detail rows and bridator SR41 rows of null or zero Tipo are removed, and both are
                // rebuilt below from the in-memory object.
                Libreria.Model.autorizzazionicig recordAuto = ris?.autorizzazionicig;
                if (recordAuto == null)
                {
                    recordAuto = new Libreria.Model.autorizzazionicig();
                    DNROC.autorizzazionicig.Add(recordAuto);
                }
                else
                {
                    // Each Id is loaded again and removed one by one, so a stored authorization
                    // with n details costs n extra queries before the save.
                    foreach (int iddettaglio in ris.IdDettagli)
                    {
                        DNROC.Remove(DNROC.autorizzazionecigdettaglio.FirstOrDefault(x => x.Id == iddettaglio));
                    }
                    foreach (int idsr41 in ris.IdSr41)
                    {
                        DNROC.Remove(DNROC.autorizzazionicigsr41.FirstOrDefault(x => x.Id == idsr41));
                    }
                }
				// The in-memory values are copied after the old children are removed and before
				// the new ones are added. Both an existing and a new authorization therefore end
				// with the object's current values.
				Libreria.GestioneDB.CopiaProprieta(TAutorizzazionicig, recordAuto);
                // Only authorizations (Tipo "A") carry the additional contribution. The
                // contribution is the TipoContributo code, plus one when
                // swContributoAddizionaleDlgs1482015 is set. For example, code "2" with the flag
                // set stores 3. The code must parse as an sbyte, or Convert.ToSByte throws.
                if (TAutorizzazionicig.Tipo == "A")
                {
                    if (TAutorizzazionicig.TipoContributo != null && TAutorizzazionicig.TipoContributo.Codice!="")
                    {
                        recordAuto.ContributoAddizionaleDlgs1482015 = Convert.ToSByte(TAutorizzazionicig.TipoContributo.Codice);
                        if (TAutorizzazionicig.swContributoAddizionaleDlgs1482015==true) recordAuto.ContributoAddizionaleDlgs1482015 = (short?)(recordAuto.ContributoAddizionaleDlgs1482015 + 1);
                    }
                    // The flag ends up true only when no detail has swDlgs1482015 set. An
                    // authorization with no details keeps it true.
                    recordAuto.swDlgs1482015 = true;
                    foreach (var lapp in TAutorizzazionicig.AutorizzazioneCIGDettaglio)
                    {
                        if (lapp.swDlgs1482015 == true) recordAuto.swDlgs1482015 = false;
                    }
                }
                // Every in-memory detail is added as a new row. This is what replaces the stored
                // details deleted above.
                foreach (var lapp in TAutorizzazionicig.AutorizzazioneCIGDettaglio)
                {
                    Libreria.Model.autorizzazionecigdettaglio recorddettaglio = new Libreria.Model.autorizzazionecigdettaglio();
                    Libreria.GestioneDB.CopiaProprieta(lapp, recorddettaglio);
                    // The values go back to short. The model keeps them as int, as set in
                    // CaricaAutorizzazioniCIG.
                    if (lapp.ImportoANF != null) recorddettaglio.ImportoANF = (short)lapp.ImportoANF;
                    if (lapp.TrattenutaPensionati != null) recorddettaglio.TrattenutaPensionati = (short)lapp.TrattenutaPensionati;
                    recordAuto.autorizzazionecigdettaglio.Add(recorddettaglio);
                }
                // Untyped SR41 rows (null or zero Tipo) are added fresh, because their stored
                // copies were deleted above. Typed rows are matched on authorization, Tipo, Anno
                // and Mese, then overwritten or added.
                if (TAutorizzazionicig.ListaSR41 != null)
                {
                    foreach (var recordsr41 in TAutorizzazionicig.ListaSR41)
                    {
                        if (Libreria.FunzioniNumeriche.IsNullOrZero(recordsr41.Tipo))
                        {
                            Libreria.Model.autorizzazionicigsr41 recordsr41Model = new Libreria.Model.autorizzazionicigsr41();
                            Libreria.GestioneDB.CopiaProprieta(recordsr41, recordsr41Model);
                            recordAuto.autorizzazionicigsr41.Add(recordsr41Model);
                        }
                        else
                        {
                            // For a new authorization recordAuto.Id is still 0 here, so this
                            // lookup finds nothing and every typed row is added as new.
                            Libreria.Model.autorizzazionicigsr41 recordsr41Model = DNROC.autorizzazionicigsr41.FirstOrDefault(x => x.IdAutorizzazioniCig == recordAuto.Id && x.Tipo == recordsr41.Tipo && x.Anno == recordsr41.Anno && x.Mese == recordsr41.Mese);
                            if (recordsr41Model == null)
                            {
                                recordsr41Model = new Libreria.Model.autorizzazionicigsr41();
                                recordAuto.autorizzazionicigsr41.Add(recordsr41Model);
                            }
                            Libreria.GestioneDB.CopiaProprieta(recordsr41, recordsr41Model);
                        }
                    }
                }
                // The deletions, the authorization and all child rows are written in this single
                // SaveChanges.
                DNROC.SaveChanges();
                // Writes the generated Id back to the object, so the next Aggiorna on the same
                // object updates it instead of inserting a second authorization.
                TAutorizzazionicig.Id = recordAuto.Id;
            }
        }
        /// <summary>
        /// Deletes an authorization together with all of its details and all SR41 rows, whatever
        /// their Tipo, in one save. An Id with no stored row does nothing.
        /// </summary>
        public void Cancella(Autorizzazionicig TAutorizzazionicig)
        {
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                var deli = (from autorizzazionicig in DNROC.autorizzazionicig
                           where autorizzazionicig.Id == TAutorizzazionicig.Id
                           select new
                           {
                               // The ToList calls inside the projection load the child rows with
                               // the parent, so they can be removed without further queries.
                               autorizzazionicig,
                               autorizzazionecigdettaglio=autorizzazionicig.autorizzazionecigdettaglio.ToList(),
                               autorizzazionicigsr41=autorizzazionicig.autorizzazionicigsr41.ToList()
                           }).FirstOrDefault();
                if (deli != null)
                {
                    foreach(var x in deli.autorizzazionecigdettaglio)
                        DNROC.Remove(x);
                    foreach(var x in deli.autorizzazionicigsr41)
                        DNROC.Remove(x);
                    DNROC.Remove(deli.autorizzazionicig);
                    DNROC.SaveChanges();
                }
            }
        }
        /// <summary>
        /// Deletes a single SR41 row by its Id. An unknown Id leaves the database unchanged.
        /// </summary>
        public void CancellaSR41(int idsr41)
        {
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                var sr41 = DNROC.autorizzazionicigsr41.FirstOrDefault(z => z.Id == idsr41);
                if (sr41 != null)
                {
                    DNROC.Remove(sr41);
                    DNROC.SaveChanges();
                }
            }
        }
        /// <summary>
        /// Replaces detail rows in two passes. The first removes, for each incoming row, the stored
        /// row with the same authorization and payroll calculation. The second inserts every
        /// incoming row. A pair with no stored row is simply added.
        /// </summary>
        public void AggiornaDettaglio(ObservableCollection<Autorizzazionecigdettaglio> lappdettaglio)
        {
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var recorddettaglio in lappdettaglio)
                {
                    // FirstOrDefault removes at most one stored row per pair. If the same pair
                    // appears twice in the input, the same tracked row is found again, and the
                    // second pass inserts both copies.
                    var cancella = DNROC.autorizzazionecigdettaglio.FirstOrDefault(z => z.IdAutorizzazioneCIG == recorddettaglio.IdAutorizzazioneCIG && z.IdCedoliniEventiCalcoli == recorddettaglio.IdCedoliniEventiCalcoli);
                    if (cancella != null) DNROC.autorizzazionecigdettaglio.Remove(cancella);
                }
                foreach (var recorddettaglio in lappdettaglio)
                {
                    Libreria.Model.autorizzazionecigdettaglio model = new Libreria.Model.autorizzazionecigdettaglio();
                    // The entity is added first and filled afterwards. The context picks up the
                    // copied values when SaveChanges runs.
                    DNROC.autorizzazionecigdettaglio.Add(model);
                    Libreria.GestioneDB.CopiaProprieta(recorddettaglio, model);
                }
                DNROC.SaveChanges();
            }
        }
        /// <summary>
        /// Builds a beneficiary from an employee's registry with the given progressive id. For an
        /// unknown employee the record comes back with default values only, and even Id_Beneficiari
        /// is left unset.
        /// </summary>
        internal beneficiario GetBeneficiario(int iddipendente, byte id)
        {
            beneficiario record = new beneficiario();
            GestioneAnagrafica.Model.Comuni comuni;
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                var dipendente = DNROC.anagrafica.FirstOrDefault(x => x.Id == iddipendente);
                if (dipendente!=null)
                {
                    record.Id_Beneficiari = id;
                    record.Cognome = dipendente.Cognome;
                    record.Nome= dipendente.Nome;
                    record.codiceFiscale = dipendente.CodiceFiscale;
                    // The employee must have a DataNascita, or the cast throws. The date is
                    // written as day, month and four-digit year, for example 5 March 1980 becomes
                    // "05/03/1980".
                    record.dataNascita = ((DateTime)dipendente.DataNascita).ToString("dd/MM/yyyy");
                    record.BfNascita = dipendente.LuogoNascita;
                    // "M" maps to sex value 0. Any other value, null included, maps to 1.
                    record.sesso = dipendente.Sesso == "M" ? 0 : (rootBeneficiariBeneficiarioSesso)1;
                    // The domicile address joins the address-type description, the street and the
                    // house number with no separator between them. With no address type the
                    // address starts straight with the street.
                    record.indirizzoDomicilio = dipendente.TipologiaIndirizzoLegale.HasValue ? Libreria.GestioneTabelle.GestoreTabelle.GetDescrizione((byte)dipendente.TipologiaIndirizzoLegale) : string.Empty;
                    record.indirizzoDomicilio += dipendente.IndirizzoLegale;
                    record.indirizzoDomicilio += dipendente.NumeroCivicoLegale;
                    record.BfDomicilio = dipendente.ComuneLegale;
                    // The CAP comes from the municipality whose cadastral code matches
                    // ComuneLegale, and is "00000" when none matches.
                    comuni=GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == dipendente.ComuneLegale);
                    record.cap = comuni!=null?comuni.Cap.ToString() : "00000";
                    // The fallback number is used only when the phone is null. An empty string is
                    // kept as it is.
                    record.telefono = dipendente.TelefonoDomicilio != null ? dipendente.TelefonoDomicilio : "1111111";
                }
            }
            return record;
        }
        /// <summary>
        /// The presence rows with an hourly-CIG code for one employment, from datini to datfin with
        /// both ends included, as date and hours pairs.
        /// </summary>
        internal ObservableCollection<OreCig> LeggiOreCig(int idRapportoLavoro, DateTime datini, DateTime datfin)
        {
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                var ore = from Tpres in DNROC.presenze
                          where Tpres.IdRapportiLavoro == idRapportoLavoro && Tpres.Data >= datini && Tpres.Data <= datfin && Tpres.presenzecodici.Tipo == (int)Libreria.InfoGlobali.TipoPresenze.CIGOrarie
                          select new OreCig { Data = Tpres.Data, Ore = Tpres.Valore };
                // Materialized before the context is disposed.
                return new ObservableCollection<OreCig>(ore);
            }
        }

        /// <summary>
        /// Creates a CIG absence event of type "C" and bridator calculation row for one employee and
        /// month. The monthly payroll type and payslip are made only when they are missing, and
        /// everything is saved with one SaveChanges.
        /// </summary>
        public void AggiornaNuovoEvento(AutorizzazionicigNuovoEvento TAutorizzazionicigNuovoEvento)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // The competence month is written as yyyymm. For example, month 4 of year Y gives
                // Y * 100 + 4.
                int mesecompetenza = TAutorizzazionicigNuovoEvento.Anno * 100 + TAutorizzazionicigNuovoEvento.Mese;
                Libreria.Model.cedolinitipi tcedtipi;
                // The payroll type for the month is reused if one exists. Otherwise an ordinary
                // type "O" is created with the same yyyymm as bridator competence, fiscal and
                // certification month.
                tcedtipi = DNROC.cedolinitipi.FirstOrDefault(z => z.MeseCompetenza == mesecompetenza);
                if (tcedtipi == null)
                {
                    tcedtipi = new Libreria.Model.cedolinitipi();
                    tcedtipi.Descrizione = Libreria.InfoGlobali.DescrizioneMese(TAutorizzazionicigNuovoEvento.Mese, TAutorizzazionicigNuovoEvento.Anno).ToUpper();
                    tcedtipi.MeseCompetenza = mesecompetenza;
                    tcedtipi.MeseFiscale = mesecompetenza;
                    tcedtipi.MeseCertificazione = mesecompetenza;
                    tcedtipi.Tipo = "O";
                    DNROC.Add(tcedtipi);
                }
                Libreria.Model.cedolini tcedolini;
                // The payslip is reused when the employee's variant already has one for that
                // payroll type, so a second event in the same month shares it.
                tcedolini = DNROC.cedolini.FirstOrDefault(z => z.IdCedoliniTipi == tcedtipi.Id && z.IdRapportoLavoroVarianti == TAutorizzazionicigNuovoEvento.Dipendente.IdRapportoLavoroVarianti);
                if (tcedolini == null)
                {
                    tcedolini = new Libreria.Model.cedolini();
                    tcedolini.IdCedoliniTipi = tcedtipi.Id;
                    tcedolini.IdRapportoLavoroVarianti = TAutorizzazionicigNuovoEvento.Dipendente.IdRapportoLavoroVarianti;
                    DNROC.Add(tcedolini);
                }
                Libreria.Model.cedolinieventi tcedolinieventi = new Libreria.Model.cedolinieventi();
                tcedolinieventi.IdRapportoLavoro = TAutorizzazionicigNuovoEvento.Dipendente.IdRapportoLavoro;
                // Tipo "C" on both the event and its calculation is what EventiCIGEnte and
                // CaricaEventi filter on, so the new event appears in the month's list.
                tcedolinieventi.Tipo = "C";
                tcedolinieventi.SottoTipo = TAutorizzazionicigNuovoEvento.Tipo.Codice;
                tcedolinieventi.DataInizio = TAutorizzazionicigNuovoEvento.DataInizio;
                tcedolinieventi.DataFine = TAutorizzazionicigNuovoEvento.DataFine;
                // NumeroOre is stored both as the event's OreIndennita and as the calculation's
                // AssenzaLavoro. The readers take AssenzaLavoro first and OreIndennita only when
                // it is null.
                tcedolinieventi.OreIndennita = TAutorizzazionicigNuovoEvento.NumeroOre;
                DNROC.Add(tcedolinieventi);
                Libreria.Model.cedolinieventicalcoli tcedolinieventicalcoli = new Libreria.Model.cedolinieventicalcoli();
                tcedolinieventicalcoli.IdCedolini = tcedolini.Id;
                tcedolinieventicalcoli.IdCedoliniEventi = tcedolinieventi.Id;
                tcedolinieventicalcoli.Tipo = "C";
                tcedolinieventicalcoli.DataInizio = TAutorizzazionicigNuovoEvento.DataInizio;
                tcedolinieventicalcoli.DataFine = TAutorizzazionicigNuovoEvento.DataFine;
                tcedolinieventicalcoli.ImportoIndennita = TAutorizzazionicigNuovoEvento.ImportoIndennita;
                tcedolinieventicalcoli.DifferenzeAccredito = TAutorizzazionicigNuovoEvento.DifferenzeAccredito;
                tcedolinieventicalcoli.AssenzaLavoro = TAutorizzazionicigNuovoEvento.NumeroOre;
                DNROC.Add(tcedolinieventicalcoli);
                DNROC.SaveChanges();
            }
        }

        /// <summary>
        /// Returns the start month, as yyyymm, of the event behind the first detail row the query
        /// finds for an authorization, and 0 when the authorization has no details.
        /// </summary>
        internal int CercaMeseAutorizzazione(int id)
        {
            int datacigo = 0;
            Libreria.Model.autorizzazionecigdettaglio record;
            using (var DNROC = new LibreriaDBContext())
            {

                // Include loads the calculation and its event with the detail, so the navigation
                // used below is already filled.
                record = DNROC.autorizzazionecigdettaglio.
                    Include("cedolinieventicalcoli").
                    Include("cedolinieventicalcoli.cedolinieventi").
                    FirstOrDefault(x => x.IdAutorizzazioneCIG == id);

                // For example, an event starting on the 15th of month 3 of year Y gives Y * 100 +
                // 3.
                if (record != null) datacigo = record.cedolinieventicalcoli.cedolinieventi.DataInizio.Year * 100 + record.cedolinieventicalcoli.cedolinieventi.DataInizio.Month;
            }
            return datacigo;
        }

        /// <summary>
        /// Finds the studio and returns its registry through GestioneAnagraficaProvider. The studio
        /// with that Id is expected to exist.
        /// </summary>
        internal GestioneAnagrafica.Model.Anagrafica GetAnagraficaStudio(int? idstudio)
        {
            using (var DNCOR = new LibreriaDBContext())
            {
                var studio = DNCOR.studio.FirstOrDefault(x => x.Id == idstudio);
                return GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(studio.IdAnagrafica);
            }
        }
        /// <summary>
        /// Same as GetAnagraficaStudio, but for a company's registry. The company is expected to
        /// exist.
        /// </summary>
        internal GestioneAnagrafica.Model.Anagrafica GetAnagraficaAzienda(int idazienda)
        {
            using (var DNCOR = new LibreriaDBContext())
            {
                var azienda = DNCOR.aziende.FirstOrDefault(x => x.Id == idazienda);
                return GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(azienda.IdAnagrafica);
            }
        }
        /// <summary>
        /// Fills the document's company fields from the company registry: name, fiscal code and
        /// legal address. The two municipality fields are set only when ComuneLegale is given:
        /// T2CAPCAN gets the municipality's CodiceAuto and T2BELFIORE the cadastral code itself.
        /// </summary>
        internal void CaricaAnagrafeAzienda(rootDocumentiDocumento documento, int idazienda)
        {
            using (var DNOCD = new LibreriaDBContext())
            {
                var azienda = DNOCD.aziende.FirstOrDefault(x => x.Id == idazienda);
                documento.DenominazioneAzienda = azienda.anagrafica.RagionprineVane;
                documento.T4CODFIS = azienda.anagrafica.CodiceFiscale;
                documento.T2DENCAN = azienda.anagrafica.IndirizzoLegale;
                if (azienda.anagrafica.ComuneLegale != null)
                {
                    documento.T2CAPCAN = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == azienda.anagrafica.ComuneLegale).CodiceAuto;
                    documento.T2BELFIORE = azienda.anagrafica.ComuneLegale;
                }
            }
        }
        /// <summary>
        /// Looks up a registry by fiscal code. When none matches, idanagrafica stays 0 and
        /// GetAnagrafica is still called with 0.
        /// </summary>
        internal GestioneAnagrafica.Model.Anagrafica CercaAnagrafica(string codiceFiscale)
        {
            int idanagrafica = 0;
            Libreria.Model.anagrafica recordanagrafica;
            using (var DNCOR = new LibreriaDBContext())
            {
                recordanagrafica = DNCOR.anagrafica.FirstOrDefault(x => x.CodiceFiscale == codiceFiscale);
                if (recordanagrafica != null) idanagrafica = recordanagrafica.Id;
            }
            return GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(idanagrafica);
        }

        /// <summary>
        /// Gathers the pay and working-time data of the employee behind one payroll calculation.
        /// The monthly pay is brought back to full time and the extra monthly payments are spread
        /// over it, and the hourly rate is raised by the matching share.
        /// </summary>
        internal Altridati RecuperaAltriDati(int idCedoliniEventiCalcoli)
        {
            int Percentuale = 100;
            Altridati record = new Altridati();
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                var query = from cedolinieventicalcoli in DNROC.cedolinieventicalcoli 
                            where cedolinieventicalcoli.Id == idCedoliniEventiCalcoli
                        select new
                        {
                            Cedolino = cedolinieventicalcoli.cedolini,
                            Variante = cedolinieventicalcoli.cedolini.rapportilavorovarianti,
                            Rapporto = cedolinieventicalcoli.cedolini.rapportilavorovarianti.rapportilavoro,
                            Qualifica = cedolinieventicalcoli.cedolini.rapportilavorovarianti.qualifiche,
                            ContoCorrente = cedolinieventicalcoli.cedolini.rapportilavorovarianti.rapportilavoro.anagrafica.conticorrenti.FirstOrDefault().Iban,
                            Contratto = cedolinieventicalcoli.cedolini.rapportilavorovarianti.contratti,
                            Evento = cedolinieventicalcoli.cedolinieventi,
                            Piede = cedolinieventicalcoli.cedolini.cedolinipiede.FirstOrDefault()
                        };
                // First, not FirstOrDefault, so an unknown calculation Id throws
                // InvalidOperationException.
                var ris = query.First();
                record.DataAssunzione = ris.Rapporto.DataAssunzione;
                record.DataLicenziamento = ris.Rapporto.DataLicenziamento;
                record.IdRapportoLavoro = ris.Rapporto.Id;
                record.IdRapportoLavoroVarianti = ris.Variante.Id;
                record.QualificaAssicurativa = ris.Qualifica.QualificaAssicurativa;
                record.ContoCorrente = ris.ContoCorrente;
                record.RetribuzioneMensile = ris.Cedolino.RetribuzioneMensile;
                // A part-time payslip's monthly pay is scaled to full time as pay * 100 /
                // percentage, rounded to two decimals. For example, 1000.00 at 50 percent becomes
                // 2000.00. A missing, zero or 100 percentage leaves the pay unchanged.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(ris.Cedolino.PercentualePartTime) && ris.Cedolino.PercentualePartTime != Percentuale)
                {
                    record.RetribuzioneMensile = Libreria.FunzioniNumeriche.Arrotonda((decimal)(record.RetribuzioneMensile * Percentuale) / (decimal)ris.Cedolino.PercentualePartTime, 2);
                }
                // ImportoAnf is set only when the payslip has a footer row.
                if (ris.Piede != null) record.ImportoAnf = ris.Piede.AnfCigPagamentoDiretto;
                decimal RetribuzioneOraria = Libreria.FunzioniNumeriche.ToDecimal(ris.Cedolino.RetribuzioneOraria);
                decimal RetribuzioneMensile = Libreria.FunzioniNumeriche.ToDecimal(record.RetribuzioneMensile);
                // The monthly payments beyond twelve are spread over the month. With 14 payments
                // and 2000.00 a month, elem = 2000.00 * 2 / 12 = 333.33, which brings the monthly
                // pay to 2333.33.
                int? NumeroMensilita = ris.Contratto.NumeroMensilita - 12;
                decimal elem =Math.Round( RetribuzioneMensile * (decimal)NumeroMensilita / (decimal)12,2);
                record.RetribuzioneMensile += elem;
                // The same share is turned into an hourly amount with the contract's hour divisor.
                // For example, 333.33 / 173 = 1.93 is added to the hourly pay.
                elem = Math.Round((decimal)elem / (decimal)ris.Contratto.DivisoreOrario, 2);
                RetribuzioneOraria += elem;
                record.RetribuzioneOraria = RetribuzioneOraria;
                // The weekly hours come from the contract, unless the variant sets a non-zero
                // value of its own.
                record.Rapporto.OreSettimanali = Libreria.FunzioniNumeriche.ToDecimal(ris.Contratto.OreSettimanali);
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(ris.Variante.OreSettimanali)) record.Rapporto.OreSettimanali = ris.Variante.OreSettimanali;
                record.Rapporto.OrePartTime = ris.Variante.OrePartTime;
                record.Rapporto.TipoOrarioSettimanale = ris.Variante.TipoOrarioSettimanale;
                record.Rapporto.GiornoRiposo = ris.Variante.GiornoRiposo;
                record.Rapporto.OreLunedi = ris.Variante.OreLunedi;
                record.Rapporto.OreMartedi = ris.Variante.OreMartedi;
                record.Rapporto.OreMercoledi = ris.Variante.OreMercoledi;
                record.Rapporto.OreGiovedi = ris.Variante.OreGiovedi;
                record.Rapporto.OreVenerdi = ris.Variante.OreVenerdi;
                record.Rapporto.OreSabato = ris.Variante.OreSabato;
                record.Rapporto.OreDomenica = ris.Variante.OreDomenica;
            }
            return record;
        }

        /// <summary>
        /// Collects the company data for the Covid19 form of a month. The reference window runs
        /// from three months before the first of the month to the last day of the previous month.
        /// For example, month 4 gives 1 January to 31 March.
        /// </summary>
        internal Covid19 CaricaDatiCovid(int idazienda,int mese, int anno)
        {
            DateTime datainizio = new DateTime(anno, mese, 1).AddMonths(-3);
            DateTime datafine = new DateTime(anno, mese, 1).AddDays(-1);
            Covid19 record = new Covid19();
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // One query reads the company, its registry, activities, positions, sites,
                // officers, contracts and employments.
                var queryble = from aziende in DNROC.aziende
                             join anagrafica in DNROC.anagrafica on aziende.IdAnagrafica equals anagrafica.Id
                             where aziende.Id == idazienda
                             select new
                             {
                                 azienda = aziende,
                                 anagrafica,
                                 attivita = (from z in aziende.aziendeattivita
                                             orderby z.Codice
                                             select z),
                                 enti = (from z in aziende.aziendeenti select z).ToList(),
                                 sedi = (from z in aziende.aziendesedi select z).ToList(),
                                 soci = (from z in aziende.aziendecarichprinevani select z).ToList(),
                                 contratti = from x in DNROC.aziendeattivitacontratti
                                             where x.aziendeattivita.IdAziende == idazienda
                                             select new { descrizione = x.contratti.Descrizione, swpredefinito = x.swPredefinito },
                                 rapporti = (from x in aziende.rapportilavoro where x.DataLicenziamento == null || x.DataLicenziamento > datafine select x),
                                 nuovirapporti= from x in aziende.rapportilavoro where x.DataAssunzione >= datainizio && x.DataAssunzione <= datafine select x
                             };
                // The company must exist, and it needs at least one activity and one linked
                // contract, because ris, First() and contratti.First() are used without checks.
                var ris = queryble.ToList().FirstOrDefault();
                record.NaturaGiuridica = LeggiNaturaGiuridica(ris.azienda.NaturaGiuridica);
                // Activities are ordered by Codice, so the start date and the ATECO code below
                // both come from the lowest code.
                record.DataInizioAttivita = ris.attivita.First().DataInizioAttivita;
                var caricaAnagrafe = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(ris.azienda.IdAnagrafica);
                var caricaComune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(caricaAnagrafe.ComuneLegale);
                if (caricaComune != null)
                {
                    record.Provincia = caricaComune.CodiceAuto;
                    record.Comune = caricaComune.Descrizione;
                }
                record.Indirizzo = caricaAnagrafe.IndirizzoLegaleCompleto;
                if (ris.soci != null)
                {
                    // The representative is the officer with the lowest Id among those with Carica
                    // 1, 2, 3, 7 or 13 whose appointment has no end or ends after datafine.
                    var soci = ris.soci.OrderBy(x => x.Id).FirstOrDefault(x => (x.Carica == 1 || x.Carica == 2 || x.Carica == 3 || x.Carica == 7 || x.Carica == 13) && (x.DataFineNomina == null || ((DateTime)x.DataFineNomina) > datafine));
                    if (soci != null)
                    {
                        caricaAnagrafe = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(soci.IdAnagrafica);
                        record.CodiceFiscaleRappresentante = caricaAnagrafe.CodiceFiscale;
                        record.CognomeRappresentante = caricaAnagrafe.Cognome;
                        record.NomeRappresentante = caricaAnagrafe.Nome;
                        caricaComune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(caricaAnagrafe.ComuneLegale);
                        if (caricaComune != null)
                        {
                            record.ProvinciaRappresentante = caricaComune.CodiceAuto;
                            record.ComuneRappresentante = caricaComune.Descrizione;
                        }
                        record.IndirizzoRappresentante = caricaAnagrafe.IndirizzoLegaleCompleto;
                    }
                }
                if (ris.sedi != null)
                {
                    // Only the site with the lowest Id is reported.
                    var sedi = ris.sedi.OrderBy(x => x.Id).FirstOrDefault();
                    if (sedi != null)
                    {
                        caricaAnagrafe = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(sedi.IdAnagrafica);
                        caricaComune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(caricaAnagrafe.ComuneLegale);
                        if (caricaComune != null)
                        {
                            record.ProvinciaSede = caricaComune.CodiceAuto;
                            record.ComuneSede = caricaComune.Descrizione;
                        }
                        record.IndirizzoSede = caricaAnagrafe.IndirizzoLegaleCompleto;
                        record.TelefonoSede = caricaAnagrafe.NumeroTelefono1;
                    }
                }
                record.CodiceAteco = ris.attivita.First().Atecofin2025;
                // Counts every employment with no end or an end after datafine, whatever its
                // hiring date.
                record.NumeroAddetti = ris.rapporti.Count();
                // "SI" when at least one employment was hired inside the three-month window.
                record.AssunzioniTreMesiSINO = ris.nuovirapporti.Count() > 0 ? "SI" : "NO";
                // The first contract marked as default wins. Without one, the first contract in
                // query order is used.
                foreach (var x in ris.contratti)
                {
                    if (x.swpredefinito)
                    {
                        record.DescrizioneContratto = x.descrizione;
                        break;
                    }
                }
                if (string.IsNullOrEmpty(record.DescrizioneContratto))
                    record.DescrizioneContratto = ris.contratti.First().descrizione;
            }
            return record;
        }

        /// <summary>
        /// Appends to autorizzazione.ListaSR41 the stored SR41 rows of the authorization that have
        /// a Tipo other than AnfTabDatiSr41. The list is not cleared first and must not be null.
        /// </summary>
        internal void CaricaDatiAnf(Autorizzazionicig autorizzazione)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var recordsr in DNROC.autorizzazionicigsr41.Where(x => x.IdAutorizzazioniCig == autorizzazione.Id && x.Tipo != null && x.Tipo != (int)Libreria.InfoGlobali.TipoCombo.AnfTabDatiSr41))
                {
                    Autorizzazionicigsr41 autorizzazionicigsr41 = new Autorizzazionicigsr41();
                    Libreria.GestioneDB.CopiaProprieta(recordsr, autorizzazionicigsr41);
                    autorizzazione.ListaSR41.Add(autorizzazionicigsr41);
                }
            }
        }
        /// <summary>
        /// Turns a legal-form id into its description from the NaturaGiuridica table. Null or an id
        /// not in the table gives an empty string.
        /// </summary>
        private string LeggiNaturaGiuridica(int? idnaturagiuridica)
        {
            if (idnaturagiuridica == null)
                return string.Empty;
            var lapp = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle((byte)Libreria.GestioneTabelle.TabelleFisse.NaturaGiuridica, Libreria.GestioneTabelle.ValoreNullo.No);
            var x = lapp.FirstOrDefault(x => x.Id == idnaturagiuridica);
            if (x != null)
                return x.Descrizione;
            else return string.Empty;
        }

        /// <summary>
        /// Splits one absence event and bridator calculation row into two. Hours, amount and credit
        /// differences are shared out by hours, and both old rows are updated in the same
        /// SaveChanges as the two inserts.
        /// </summary>
        internal void EventiDividi(AppoggioEventi record)
        {
            using (var DNCOR = new LibreriaDBContext())
            {
                // The calculation must exist, and its event must have OreIndennita, and the
                // calculation must have ImportoIndennita and DifferenzeAccredito, because .Value
                // throws on null.
                var cedolinieventicalcoliold = DNCOR.cedolinieventicalcoli.FirstOrDefault(z => z.Id == record.IdCedoliniEventiCalcoli);
                var cedolinieventiold = DNCOR.cedolinieventi.FirstOrDefault(z => z.Id == cedolinieventicalcoliold.IdCedoliniEventi);
                // The original hours, amount and credit differences are kept before any change.
                // The new row later receives whatever the old row no longer holds.
                decimal? OreTemp = cedolinieventiold.OreIndennita.Value;
                decimal? ImportoTemp = cedolinieventicalcoliold.ImportoIndennita.Value;
                decimal? AssenzaTemp = cedolinieventicalcoliold.DifferenzeAccredito.Value;
                // If the split-off part ends where the event ends, the old rows keep the earlier
                // days. Otherwise they keep the days after the split. For example, splitting days
                // 11–20 off an event of days 1–20 leaves the old rows on days 1–10.
                if (record.DataFine == record.DataFineEventiDividi)
                {
                    cedolinieventiold.DataFine = record.DataInizioEventiDividi.AddDays(-1);
                    cedolinieventicalcoliold.DataFine = record.DataInizioEventiDividi.AddDays(-1);
                }
                else
                {
                    cedolinieventiold.DataInizio = record.DataFineEventiDividi.AddDays(1);
                    cedolinieventicalcoliold.DataInizio = record.DataFineEventiDividi.AddDays(1);
                }
                // The hours split off are taken from both the event and bridator calculation row. The
                // rate on the next line divides by OreTemp, the hours before this subtraction.
                cedolinieventiold.OreIndennita = cedolinieventiold.OreIndennita - record.OreIndennitaEventiDividi;
                cedolinieventicalcoliold.AssenzaLavoro = cedolinieventicalcoliold.AssenzaLavoro - record.OreIndennitaEventiDividi;
                // The old event keeps the hourly rate ImportoIndennita / OreTemp times bridator
                // remaining hours. Example: 800.00 over 40 hours, 16 hours split off, gives 20.00
                // * 24 = 480.00 left on the old row.
                cedolinieventicalcoliold.ImportoIndennita = (cedolinieventicalcoliold.ImportoIndennita / OreTemp)*cedolinieventicalcoliold.AssenzaLavoro;
                // Credit differences are shared out like the amount, and the short cast truncates.
                // For example, 50 over 40 hours with 24 left gives 30.
                cedolinieventicalcoliold.DifferenzeAccredito = (short?)((cedolinieventicalcoliold.DifferenzeAccredito / OreTemp)* cedolinieventicalcoliold.AssenzaLavoro);
                var cedolinieventinew = new Libreria.Model.cedolinieventi();
                // The new rows start as copies of the old rows with their values already reduced.
                // Resetting Id to 0 makes the context insert them instead of clashing with the old
                // keys.
                Libreria.GestioneDB.CopiaProprieta(cedolinieventiold, cedolinieventinew);
                cedolinieventinew.Id = 0;
                var cedolinieventicalcolinew = new Libreria.Model.cedolinieventicalcoli();
                Libreria.GestioneDB.CopiaProprieta(cedolinieventicalcoliold, cedolinieventicalcolinew);
                cedolinieventicalcolinew.Id = 0;
                DNCOR.cedolinieventi.Add(cedolinieventinew);
                DNCOR.cedolinieventicalcoli.Add(cedolinieventicalcolinew);
                cedolinieventinew.DataInizio = record.DataInizioEventiDividi;
                cedolinieventinew.DataFine = record.DataFineEventiDividi;
                cedolinieventinew.OreIndennita = record.OreIndennitaEventiDividi;
                cedolinieventicalcolinew.IdCedoliniEventi = cedolinieventinew.Id;
                cedolinieventicalcolinew.DataInizio = record.DataInizioEventiDividi;
                cedolinieventicalcolinew.DataFine = record.DataFineEventiDividi;
                cedolinieventicalcolinew.AssenzaLavoro = record.OreIndennitaEventiDividi;
                // The new row receives the difference from the original, so both rows together
                // still add up to it. For example, 800.00 - 480.00 = 320.00.
                cedolinieventicalcolinew.ImportoIndennita = ImportoTemp - cedolinieventicalcoliold.ImportoIndennita;
                // The credit differences work the same way. Any truncation of the old value ends
                // up on the new row, so the sum is kept.
                cedolinieventicalcolinew.DifferenzeAccredito = (short?)(AssenzaTemp - cedolinieventicalcoliold.DifferenzeAccredito);
                DNCOR.SaveChanges();
            }
        }

            // The CIG events (Tipo "C") of the employees whose activity is tied to the institute's
        // position.
        private static IQueryable<Libreria.Model.cedolinieventicalcoli> EventiCIGEnte(LibreriaDBContext DNROC, int idaziendaente)
        {
            // Returns a composable IQueryable on the caller's context. The callers add their own
            // filters, and it runs only when they enumerate it.
            return DNROC.cedolinieventicalcoli.Where(x => x.Tipo == "C" && x.cedolinieventi.Tipo == "C" &&
                x.cedolini.rapportilavorovarianti.aziendeattivita.aziendeattivitaenti.Any(e => e.IdAziendeEnti == idaziendaente));
        }

        /// <summary>
        /// The company's authorizations (Tipo "A"), ordered by year, month and number. Each comes
        /// with the hours it authorized and the hours its events asked for.
        /// </summary>
        private ObservableCollection<Evase> CaricaEventiCIGEvase(int idazienda)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                var query = from a in DNROC.autorizzazionicig
                            where a.aziendeenti.IdAziende == idazienda && a.Tipo == "A"
                            orderby a.Anno, a.Mese, a.NumeroAutorizzazione
                            select new Evase
                            {
                                RagionprineVaneAzienda = a.aziendeenti.aziende.anagrafica.RagionprineVane,
                                Azienda = a.aziendeenti.aziende.Codice,
                                Matricola = a.aziendeenti.Matricola,
                                Autorizzazione = a.NumeroAutorizzazione,
                                Anno = a.Anno,
                                Mese = a.Mese,
                                OreAutorizzate = a.autorizzazionecigdettaglio.Sum(d => (decimal?)d.Ore) ?? 0,
                                OreRichieste = a.autorizzazionecigdettaglio.Sum(d => d.cedolinieventicalcoli.AssenzaLavoro)
                            };
                return new ObservableCollection<Evase>(query.ToList());
            }
        }

        // The CIG events that no authorization covers yet, by institute position, month and type.
        private ObservableCollection<Inevase> CaricaEventiCIGInevase()
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // An event is left out once any of its details belongs to an authorization of Tipo
                // "A". Ticket links do not exclude it. The second from clause lists an event once
                // for each linked position with TipoEnte 1215.
                var query = from c in DNROC.cedolinieventicalcoli
                            where c.Tipo == "C" && c.cedolinieventi.Tipo == "C" && !c.autorizzazionecigdettaglio.Any(d => d.autorizzazionicig.Tipo == "A")
                            from e in c.cedolini.rapportilavorovarianti.aziendeattivita.aziendeattivitaenti
                            where e.aziendeenti.TipoEnte == 1215
                            select new
                            {
                                e.aziendeenti.aziende.anagrafica.RagionprineVane,
                                e.aziendeenti.aziende.Codice,
                                e.IdAziendeEnti,
                                e.aziendeenti.Matricola,
                                c.cedolini.cedolinitipi.MeseCompetenza,
                                c.cedolinieventi.SottoTipo,
                                Ore = c.AssenzaLavoro ?? c.cedolinieventi.OreIndennita
                            };
                // Grouping runs in memory after ToList. Anno and Mese are split from the yyyymm
                // value: m / 100 and m % 100.
                var lista = query.ToList()
                    .GroupBy(x => new { x.IdAziendeEnti, x.MeseCompetenza, x.SottoTipo })
                    .OrderBy(g => g.First().Codice).ThenBy(g => g.Key.MeseCompetenza)
                    .Select(g => new Inevase
                    {
                        RagionprineVaneAzienda = g.First().RagionprineVane,
                        Azienda = g.First().Codice,
                        IdAziendeEnti = g.Key.IdAziendeEnti,
                        Matricola = g.First().Matricola,
                        Anno = g.Key.MeseCompetenza / 100,
                        Mese = g.Key.MeseCompetenza % 100,
                        SottoTipo = g.Key.SottoTipo,
                        OreIndennita = g.Sum(x => x.Ore)
                    });
                return new ObservableCollection<Inevase>(lista);
            }
        }

        /// <summary>
        /// The month's CIG events of the position (of one activity and one event type when given),
        /// each with the hours still free of other requests of the same type; the rows already in
        /// the current request come back selected, with their hours.
        /// </summary>
        private ObservableCollection<AppoggioEventi> CaricaEventi(int idaziendaentecorrente, int anno, int mese, Autorizzazionicig autorizzazionecig, int idaziendaattivitacorrente, Tabelle tipoeventocorrente)
        {
            // The request's month, sub-type filter, type and Id control which events are listed
            // and how many of their hours are still free.
            int mesecompetenza = anno * 100 + mese;
            // A null event type, or the code "T", means every sub-type.
            string sottotipo = tipoeventocorrente == null || tipoeventocorrente.Codice == "T" ? null : tipoeventocorrente.Codice;
            string tipo = autorizzazionecig?.Tipo;
            int idautorizzazione = autorizzazionecig?.Id ?? 0;
            var lista = new ObservableCollection<AppoggioEventi>();
            using (var DNROC = new LibreriaDBContext())
            {
                var query = from c in EventiCIGEnte(DNROC, idaziendaentecorrente)
                            where c.cedolini.cedolinitipi.MeseCompetenza == mesecompetenza
                               && (idaziendaattivitacorrente == 0 || c.cedolini.rapportilavorovarianti.IdAziendeAttivita == idaziendaattivitacorrente)
                               && (sottotipo == null || c.cedolinieventi.SottoTipo == sottotipo)
                            let anagrafica = c.cedolini.rapportilavorovarianti.rapportilavoro.anagrafica
                            orderby anagrafica.RagionprineVane, c.DataInizio
                            select new
                            {
                                c.Id,
                                IdDipendente = anagrafica.Id,
                                anagrafica.RagionprineVane,
                                anagrafica.CodiceFiscale,
                                DataInizio = c.DataInizio ?? c.cedolinieventi.DataInizio,
                                DataFine = c.DataFine ?? c.cedolinieventi.DataFine,
                                Ore = c.AssenzaLavoro ?? c.cedolinieventi.OreIndennita,
                                OreAltre = c.autorizzazionecigdettaglio.Where(d => d.autorizzazionicig.Tipo == tipo && d.IdAutorizzazioneCIG != idautorizzazione).Sum(d => (decimal?)d.Ore) ?? 0
                            };
                foreach (var x in query.ToList())
                {
                    // OreDisponibili is the event's hours minus the hours held elsewhere. For
                    // example, 40 hours with 16 in another request leaves 24. An event with no end
                    // date is shown ending on its start day.
                    var record = new AppoggioEventi
                    {
                        Id = x.Id,
                        IdDipendente = x.IdDipendente,
                        Dipendente = x.RagionprineVane,
                        CodiceFiscale = x.CodiceFiscale,
                        DataInizio = x.DataInizio,
                        DataFine = x.DataFine ?? x.DataInizio,
                        OreIndennita = x.Ore,
                        OreDisponibili = (x.Ore ?? 0) - x.OreAltre,
                        IdCedoliniEventiCalcoli = x.Id,
                        Anno = anno,
                        Mese = mese,
                        AutCigDett = new ObservableCollection<Autorizzazionecigdettaglio>()
                    };
                    // Finds the current request's rows for this event. The first one fills the
                    // selection fields and all of them are kept in AutCigDett.
                    var dettagli = autorizzazionecig?.AutorizzazioneCIGDettaglio?.Where(d => d.IdCedoliniEventiCalcoli == x.Id).ToList();
                    if (dettagli != null && dettagli.Count > 0)
                    {
                        var d = dettagli[0];
                        // Events already in the request are kept even when no hours are left. Any
                        // other event with no free hours is skipped.
                        record.Seleziona = true;
                        record.Autorizzate = d.Ore;
                        record.NonAutorizzate = d.OreNonAutorizzate;
                        record.ImportoANF = d.ImportoANF;
                        record.TrattenutaPensionati = d.TrattenutaPensionati;
                        record.swIBAN = d.swIBAN;
                        record.swTrattenutaSindacato = d.swTrattenutaSindacato;
                        record.swAnteDlgs1482015 = d.swDlgs1482015;
                        record.AutCigDett = new ObservableCollection<Autorizzazionecigdettaglio>(dettagli);
                    }
                    else if (record.OreDisponibili <= 0)
                        continue;
                    lista.Add(record);
                }
            }
            return lista;
        }

        // The company's employees in force in the month, for a new event.
        internal ObservableCollection<Dipendenti> CaricaDipendenti(int idazienda, int mese, int anno)
        {
            // The month's first and last day. The queries below keep every variant and employment
            // that overlaps this span.
            DateTime inizio = new DateTime(anno, mese, 1);
            DateTime fine = inizio.AddMonths(1).AddDays(-1);
            using (var DNROC = new LibreriaDBContext())
            {
                // Returns one row for each variant in force, so an employee whose variant changes
                // during the month appears once per variant.
                var query = from v in DNROC.rapportilavorovarianti
                            where v.rapportilavoro.IdAzienda == idazienda && v.Decorrenza <= fine && (v.DataFine == null || v.DataFine >= inizio)
                               && v.rapportilavoro.DataAssunzione <= fine && (v.rapportilavoro.DataLicenziamento == null || v.rapportilavoro.DataLicenziamento >= inizio)
                            orderby v.rapportilavoro.anagrafica.RagionprineVane
                            select new Dipendenti
                            {
                                IdRapportoLavoroVarianti = v.Id,
                                IdRapportoLavoro = v.IdRapportoLavoro,
                                Nome = v.rapportilavoro.anagrafica.RagionprineVane,
                                Matricola = v.rapportilavoro.ProgressivoAssunzione,
                                DataAssunzione = v.rapportilavoro.DataAssunzione,
                                DataLicenziamento = v.rapportilavoro.DataLicenziamento
                            };
                return new ObservableCollection<Dipendenti>(query.ToList());
            }
        }

        /// <summary>
        /// The position's employees (of one activity when given) in force in the month, with the
        /// data of the CIGO request: the registry, the insurance qualification, the duty, the weekly
        /// contract hours and the part-time percentage.
        /// </summary>
        internal ObservableCollection<RichiestaCig> GetDipendentiCig(int idaziendaente, Tabelle attivita, int anno, int mese)
        {
            DateTime inizio = new DateTime(anno, mese, 1);
            DateTime fine = inizio.AddMonths(1).AddDays(-1);
            int idattivita = attivita?.Id ?? 0;
            var lista = new ObservableCollection<RichiestaCig>();
            using (var DNROC = new LibreriaDBContext())
            {
                // Ordering by name and then by Decorrenza descending puts each employment's latest
                // variant first, which the loop below keeps.
                var query = from v in DNROC.rapportilavorovarianti
                            where v.aziendeattivita.aziendeattivitaenti.Any(e => e.IdAziendeEnti == idaziendaente)
                               && (idattivita == 0 || v.IdAziendeAttivita == idattivita)
                               && v.Decorrenza <= fine && (v.DataFine == null || v.DataFine >= inizio)
                               && v.rapportilavoro.DataAssunzione <= fine && (v.rapportilavoro.DataLicenziamento == null || v.rapportilavoro.DataLicenziamento >= inizio)
                            orderby v.rapportilavoro.anagrafica.RagionprineVane, v.Decorrenza descending
                            select new { v, r = v.rapportilavoro, a = v.rapportilavoro.anagrafica, q = v.qualifiche, OreContratto = v.contratti.OreSettimanali };
                foreach (var x in query.ToList())
                {
                    // One row an employment: the latest variant of the month.
                    if (lista.Any(z => z.Id == x.r.Id))
                        continue;
                    // Domicile fields fall back to the legal ones when empty. A numeric
                    // CapDomicilio is padded to five digits, for example 123 becomes "00123".
                    var dati = new RichiestaCIGO
                    {
                        CodiceFiscale = x.a.CodiceFiscale,
                        Cognome = x.a.Cognome,
                        Nome = x.a.Nome,
                        Sesso = x.a.Sesso,
                        DataNascita = x.a.DataNascita ?? DateTime.MinValue,
                        DataAssunzione = x.r.DataAssunzione,
                        ComuneResidenza = x.a.ComuneLegale,
                        ComuneDomicilio = string.IsNullOrEmpty(x.a.ComuneDomicilio) ? x.a.ComuneLegale : x.a.ComuneDomicilio,
                        CapDomicilio = x.a.CapDomicilio != null ? x.a.CapDomicilio.Value.ToString("00000") : x.a.CapLegale,
                        IndirizzoDomicilio = string.IsNullOrEmpty(x.a.IndirizzoDomicilio) ? (x.a.IndirizzoLegale + " " + x.a.NumeroCivicoLegale).Trim() : x.a.IndirizzoDomicilio,
                        Telefono = x.a.NumeroTelefono1,
                        Qualifica = x.q?.QualificaAssicurativa,
                        DescrizioneQualifica = x.q?.Descrizione,
                        Mansioni = x.v.Mansioni,
                        TipoOrario = Libreria.FunzioniNumeriche.IsNullOrZero(x.v.OrePartTime) ? "F" : "P",
                        OrarioContrattuale = (int)Math.Round(Libreria.FunzioniNumeriche.ToDecimal(Libreria.FunzioniNumeriche.IsNullOrZero(x.v.OreSettimanali) ? x.OreContratto : x.v.OreSettimanali)),
                    };
                    // The percentage compares the part-time hours with the rounded weekly hours
                    // just computed.
                    dati.PercentualePartime = PercentualePartTime(x.v.OrePartTime, dati.OrarioContrattuale);
                    lista.Add(new RichiestaCig { Id = x.r.Id, Dipendente = x.a.RagionprineVane, DatiCIGO = dati });
                }
            }
            return lista;
        }

        // Part-time hours as a share of the full weekly hours, 100 for a full-time worker.
        internal static int PercentualePartTime(decimal? oreparttime, decimal oresettimanali)
        {
            // Returns 100 when there are no part-time hours, the weekly hours are 0, or the
            // part-time hours reach the full week. Otherwise it rounds. For example, 20 of 40
            // gives 50, and 30 of 38 gives 78.95, rounded to 79.
            if (Libreria.FunzioniNumeriche.IsNullOrZero(oreparttime) || oresettimanali == 0 || oreparttime >= oresettimanali)
                return 100;
            return (int)Math.Round(oreparttime.Value * 100 / oresettimanali);
        }

        /// <summary>
        /// The employees of the request with the data of the half year before the month: the months
        /// with a payslip, their average part-time percentage and whether a CIG event fell in it.
        /// </summary>
        internal ObservableCollection<RichiestaCig> GetDipendentiCigSemestre(int idaziendaente, Tabelle attivita, int anno, int mese)
        {
            var lista = GetDipendentiCig(idaziendaente, attivita, anno, mese);
            // The half year is the six months before the request month, with the month itself left
            // out. For month 4 of year Y, inizio is (Y-1) * 100 + 10 and fine is Y * 100 + 4, so
            // months 10 through 3 are read.
            int fine = anno * 100 + mese;
            DateTime primo = new DateTime(anno, mese, 1).AddMonths(-6);
            int inizio = primo.Year * 100 + primo.Month;
            var ids = lista.Select(x => x.Id).ToList();
            using (var DNROC = new LibreriaDBContext())
            {
                // Only payslips of ordinary payroll types ("O") count. Cig is the earliest start
                // among each payslip's type "C" calculations, and null when it has none.
                var cedolini = (from c in DNROC.cedolini
                                where ids.Contains(c.rapportilavorovarianti.IdRapportoLavoro) && c.cedolinitipi.Tipo == "O"
                                   && c.cedolinitipi.MeseCompetenza >= inizio && c.cedolinitipi.MeseCompetenza < fine
                                select new
                                {
                                    c.rapportilavorovarianti.IdRapportoLavoro,
                                    c.cedolinitipi.MeseCompetenza,
                                    c.PercentualePartTime,
                                    Cig = c.cedolinieventicalcoli.Where(e => e.Tipo == "C").Min(e => e.DataInizio)
                                }).ToList();
                foreach (var item in lista)
                {
                    var mesi = cedolini.Where(x => x.IdRapportoLavoro == item.Id).ToList();
                    // Months are counted once even when there are several payslips in them. Each
                    // payslip's percentage still enters the average.
                    item.DatiCIGO.NumeroMesiSemestre = mesi.Select(x => x.MeseCompetenza).Distinct().Count();
                    item.DatiCIGO.PercentualePartimeSemestre = MediaPartTime(mesi.Select(x => x.PercentualePartTime));
                    // The earliest CIG start in the half year sets EventoSeiMesi to "S" and
                    // DataEvento. Without one, DataEvento is left unchanged.
                    var evento = mesi.Where(x => x.Cig != null).Min(x => x.Cig);
                    item.DatiCIGO.EventoSeiMesi = evento != null ? "S" : "N";
                    if (evento != null)
                        item.DatiCIGO.DataEvento = evento.Value;
                }
            }
            return lista;
        }

        // The average part-time percentage of the months, a month with none counting 100.
        internal static int MediaPartTime(IEnumerable<decimal?> percentuali)
        {
            // Missing or zero percentages count as full time. For example, 50, null and 80 average
            // to 76.67, which rounds to 77. An empty sequence gives 100.
            var lista = percentuali.Select(x => Libreria.FunzioniNumeriche.IsNullOrZero(x) ? 100m : x.Value).ToList();
            return lista.Count == 0 ? 100 : (int)Math.Round(lista.Average());
        }

        // The ticket details whose event falls in the period, with their event.
        private static IQueryable<Libreria.Model.autorizzazionecigdettaglio> DettagliTicket(LibreriaDBContext DNROC, int idaziendaente, DateTime datainizio, DateTime datafine)
        {
            // A ticket detail is kept when its event overlaps the period. The calculation's dates
            // are used first, then the event's, and an event with no end is treated as running to
            // datafine.
            return DNROC.autorizzazionecigdettaglio.Where(d => d.autorizzazionicig.IdAziendeEnti == idaziendaente && d.autorizzazionicig.Tipo == "T"
                && (d.cedolinieventicalcoli.DataInizio ?? d.cedolinieventicalcoli.cedolinieventi.DataInizio) <= datafine
                && (d.cedolinieventicalcoli.DataFine ?? d.cedolinieventicalcoli.cedolinieventi.DataFine ?? datafine) >= datainizio);
        }

        /// <summary>
        /// For each ticket of the period: the events' hours, the ticket's hours, and the hours that
        /// the authorizations of the same events granted and refused.
        /// </summary>
        internal ObservableCollection<ControlloCIG> CaricaDatiPerTicket(int idaziendaente, DateTime datainizio, DateTime datafine)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                var righe = (from d in DettagliTicket(DNROC, idaziendaente, datainizio, datafine)
                             select new
                             {
                                 Ticket = d.autorizzazionicig.NumeroAutorizzazione,
                                 Ore = d.cedolinieventicalcoli.AssenzaLavoro ?? d.cedolinieventicalcoli.cedolinieventi.OreIndennita ?? 0,
                                 OreTicket = d.Ore,
                                 Autorizzazioni = d.cedolinieventicalcoli.autorizzazionecigdettaglio.Where(a => a.autorizzazionicig.Tipo == "A")
                                     .Select(a => new { a.autorizzazionicig.NumeroAutorizzazione, a.Ore, a.OreNonAutorizzate }).ToList()
                             }).ToList();
                // Moves the rows into tuples for ControllaTicket, counting a null
                // OreNonAutorizzate as 0.
                return ControllaTicket(righe.Select(x => (x.Ticket, x.Ore, x.OreTicket, x.Autorizzazioni.Select(a => (a.NumeroAutorizzazione, a.Ore, a.OreNonAutorizzate ?? 0)).ToList())));
            }
        }

        // Sums the ticket rows by ticket and authorization; an event with no authorization counts
        // under an empty one.
        internal static ObservableCollection<ControlloCIG> ControllaTicket(IEnumerable<(string Ticket, decimal Ore, decimal OreTicket, List<(string Numero, decimal Ore, decimal OreNonAutorizzate)> Autorizzazioni)> righe)
        {
            // Pure grouping, kept free of the database. Rows are keyed on ticket and authorization
            // number, and a null number counts as empty.
            var lista = new ObservableCollection<ControlloCIG>();
            foreach (var riga in righe)
            {
                // An event with no authorization gets a placeholder with an empty number and zero
                // hours, so its hours still show under the ticket.
                var autorizzazioni = riga.Autorizzazioni.Count > 0 ? riga.Autorizzazioni : new List<(string Numero, decimal Ore, decimal OreNonAutorizzate)> { (string.Empty, 0m, 0m) };
                bool prima = true;
                foreach (var a in autorizzazioni)
                {
                    var record = lista.FirstOrDefault(x => x.Ticket == riga.Ticket && x.Autorizzazione == (a.Numero ?? string.Empty));
                    if (record == null)
                        lista.Add(record = new ControlloCIG { Ticket = riga.Ticket, Autorizzazione = a.Numero ?? string.Empty });
                    // An event under several authorizations counts its hours once.
                    if (prima)
                    {
                        // For example, an 8-hour event under authorizations X and Y adds 8 hours
                        // to the X row only, while X and Y each add their own granted and refused
                        // hours.
                        record.Ore += riga.Ore;
                        record.OreTicket += riga.OreTicket;
                        prima = false;
                    }
                    record.OreAutorizzate += a.Ore;
                    record.OreNonAutorizzate += a.OreNonAutorizzate;
                }
            }
            return lista;
        }

        // The days of hourly CIG in the period, for each employee of the position.
        internal ObservableCollection<ControlloGG> CaricaDatiControlloGiorni(int idaziendaente, DateTime datainizio, DateTime datafine)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // An employee is included if any of their variants was ever linked to the
                // position, not only the variant in force on each day. Several presence rows on
                // one date count as a single day.
                var query = from p in DNROC.presenze
                            where p.Data >= datainizio && p.Data <= datafine && p.presenzecodici.Tipo == (int)Libreria.InfoGlobali.TipoPresenze.CIGOrarie
                               && p.rapportilavoro.rapportilavorovarianti.Any(v => v.aziendeattivita.aziendeattivitaenti.Any(e => e.IdAziendeEnti == idaziendaente))
                            group p by new { p.rapportilavoro.anagrafica.CodiceFiscale, p.rapportilavoro.anagrafica.RagionprineVane } into g
                            orderby g.Key.RagionprineVane
                            select new ControlloGG { CodiceFiscale = g.Key.CodiceFiscale, Nominativo = g.Key.RagionprineVane, Giorni = g.Select(x => x.Data).Distinct().Count() };
                return new ObservableCollection<ControlloGG>(query.ToList());
            }
        }

        // Each ticket's events in the period, one row an employee's event.
        internal ObservableCollection<ControlloCIGAnalitico> CaricaTicket(int idaziendaente, DateTime datainizio, DateTime datafine)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // One row for each ticket detail in the period. The event's end falls back to its
                // start day, and the hours fall back to the event's OreIndennita, then to 0.
                var query = from d in DettagliTicket(DNROC, idaziendaente, datainizio, datafine)
                            let c = d.cedolinieventicalcoli
                            let r = c.cedolini.rapportilavorovarianti.rapportilavoro
                            orderby d.autorizzazionicig.NumeroAutorizzazione, r.anagrafica.RagionprineVane, c.DataInizio
                            select new ControlloCIGAnalitico
                            {
                                Ticket = d.autorizzazionicig.NumeroAutorizzazione,
                                Matricola = r.ProgressivoAssunzione,
                                Dipendente = r.anagrafica.RagionprineVane,
                                DataInizio = c.DataInizio ?? c.cedolinieventi.DataInizio,
                                DataFine = c.DataFine ?? c.cedolinieventi.DataFine ?? c.cedolinieventi.DataInizio,
                                Ore = c.AssenzaLavoro ?? c.cedolinieventi.OreIndennita ?? 0,
                                OreTicket = d.Ore
                            };
                return new ObservableCollection<ControlloCIGAnalitico>(query.ToList());
            }
        }

        // Every CIG event of the position's employees in the period, with its ticket where it has
        // one: the events that no ticket holds show with no ticket and no ticket hours.
        internal ObservableCollection<ControlloCIGAnalitico> CaricaTicketDipendenti(int idaziendaente, DateTime datainizio, DateTime datafine)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // Lists the position's CIG events that overlap the period. Only the first ticket
                // detail found is shown for each event, so an event on several tickets appears
                // once.
                var query = from c in EventiCIGEnte(DNROC, idaziendaente)
                            where (c.DataInizio ?? c.cedolinieventi.DataInizio) <= datafine && (c.DataFine ?? c.cedolinieventi.DataFine ?? datafine) >= datainizio
                            let r = c.cedolini.rapportilavorovarianti.rapportilavoro
                            let d = c.autorizzazionecigdettaglio.FirstOrDefault(x => x.autorizzazionicig.Tipo == "T")
                            orderby r.anagrafica.RagionprineVane, c.DataInizio
                            select new ControlloCIGAnalitico
                            {
                                Ticket = d != null ? d.autorizzazionicig.NumeroAutorizzazione : string.Empty,
                                Matricola = r.ProgressivoAssunzione,
                                Dipendente = r.anagrafica.RagionprineVane,
                                DataInizio = c.DataInizio ?? c.cedolinieventi.DataInizio,
                                DataFine = c.DataFine ?? c.cedolinieventi.DataFine ?? c.cedolinieventi.DataInizio,
                                Ore = c.AssenzaLavoro ?? c.cedolinieventi.OreIndennita ?? 0,
                                OreTicket = d != null ? d.Ore : 0
                            };
                return new ObservableCollection<ControlloCIGAnalitico>(query.ToList());
            }
        }

        /// <summary>
        /// For the relief of contributions over the CIG hours of the period (by the relief's law),
        /// each authorized event: its hours, their pay at the payslip's hourly rate, twice that pay,
        /// the company's contribution rate of the payslip and the relief on the double pay.
        /// </summary>
        internal ObservableCollection<SgravioCig> CaricaDatiPerSgravio(int idaziendaente, DateTime datainizio, DateTime datafine, int tiposgravio)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // Uses the authorizations of Tipo "A" whose event overlaps the period. The
                // payslip's company contributions and their base are summed over all of its
                // institute rows.
                var query = from d in DNROC.autorizzazionecigdettaglio
                            where d.autorizzazionicig.IdAziendeEnti == idaziendaente && d.autorizzazionicig.Tipo == "A"
                               && (d.cedolinieventicalcoli.DataInizio ?? d.cedolinieventicalcoli.cedolinieventi.DataInizio) <= datafine
                               && (d.cedolinieventicalcoli.DataFine ?? d.cedolinieventicalcoli.cedolinieventi.DataFine ?? datafine) >= datainizio
                            let c = d.cedolinieventicalcoli
                            let r = c.cedolini.rapportilavorovarianti.rapportilavoro
                            orderby r.anagrafica.RagionprineVane, c.DataInizio
                            select new
                            {
                                r.ProgressivoAssunzione,
                                r.anagrafica.RagionprineVane,
                                DataInizio = c.DataInizio ?? c.cedolinieventi.DataInizio,
                                DataFine = c.DataFine ?? c.cedolinieventi.DataFine ?? c.cedolinieventi.DataInizio,
                                d.Ore,
                                c.cedolini.RetribuzioneOraria,
                                Contributi = c.cedolini.cedolinienti.Sum(e => e.ContributoAzienda1),
                                Imponibile = c.cedolini.cedolinienti.Sum(e => e.Imponibile1)
                            };
                var lista = new ObservableCollection<SgravioCig>();
                // The rows are read first, and the relief is then computed in memory for each one
                // by CalcolaSgravio.
                foreach (var x in query.ToList())
                {
                    lista.Add(CalcolaSgravio(new SgravioCig
                    {
                        ProgressivoAssunzione = x.ProgressivoAssunzione,
                        Nominativo = x.RagionprineVane,
                        DataInizio = x.DataInizio,
                        DataFine = x.DataFine,
                        Ore = x.Ore
                    }, Libreria.FunzioniNumeriche.ToDecimal(x.RetribuzioneOraria), Libreria.FunzioniNumeriche.ToDecimal(x.Contributi), Libreria.FunzioniNumeriche.ToDecimal(x.Imponibile)));
                }
                return lista;
            }
        }

        // The pay of the hours, twice that pay, the rate of the company's contributions on their
        // base (in hundredths) and the relief: the rate on the double pay.
        internal static SgravioCig CalcolaSgravio(SgravioCig record, decimal retribuzioneoraria, decimal contributi, decimal imponibile)
        {
            // For example, 16 hours at 10.50 gives 168.00 and a double pay of 336.00.
            // Contributions of 300 on a base of 1000 give a rate of 30.00, and the relief is
            // 336.00 * 30 / 100 = 100.80. A zero base sets the rate, and so the relief, to 0.
            record.Retribuzione = Math.Round(record.Ore * retribuzioneoraria, 2);
            record.RetribuzioneDoppia = record.Retribuzione * 2;
            record.Aliquota = imponibile == 0 ? 0 : Math.Round(contributi * 100 / imponibile, 2);
            record.Importo = Math.Round(record.RetribuzioneDoppia * record.Aliquota / 100, 2);
            return record;
        }
    }
}
