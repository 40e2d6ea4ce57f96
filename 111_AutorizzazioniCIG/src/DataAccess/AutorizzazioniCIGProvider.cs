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
        private ObservableCollection<Aziende> LAziende;
        private ObservableCollection<Autorizzazionicig> LAutorizzazioniCIG;

        public AutorizzazioniCIGProvider()
        {
            LAziende = new ObservableCollection<Aziende>();
            LAutorizzazioniCIG = new ObservableCollection<Autorizzazionicig>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                LAziende = new ObservableCollection<Aziende>(from aziende in DNROC.aziende
                                                             join anagrafica in DNROC.anagrafica on aziende.IdAnagrafica equals anagrafica.Id
                                                             join studio in DNROC.studio on aziende.Studio equals studio.Id into gs
                                                             from studio in gs.DefaultIfEmpty()
                                                             select new Aziende
                                                             {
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

        private ObservableCollection<Autorizzazionicig> CaricaAutorizzazioniCIG(int idaziendaentecorrente, int anno, int mese)
        {
            LAutorizzazioniCIG.Clear();
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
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
                                           dettagli.cedolinieventicalcoli.cedolini.rapportilavorovarianti.rapportilavoro.anagrafica.Dipendente,
                                           dettaglio = dettagli
                                       }
                               };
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
                        Libreria.GestioneDB.CopiaProprieta(record.autorizzazione, autorizzazione);
                        autorizzazione.AutorizzazioneCIGDettaglio = new ObservableCollection<Autorizzazionecigdettaglio>();
                        LAutorizzazioniCIG.Add(autorizzazione);
                        foreach (var dettaglio in record.dettagli)
                        {
                            Autorizzazionecigdettaglio recorddettaglio = new Autorizzazionecigdettaglio();
                            Libreria.GestioneDB.CopiaProprieta(dettaglio.dettaglio, recorddettaglio);
                            // Stored short amounts are widened to int for the in-memory model.
                            // Saving narrows them back.
                            if (dettaglio.dettaglio.ImportoANF != null) recorddettaglio.ImportoANF = Convert.ToInt32(dettaglio.dettaglio.ImportoANF);
                            if (dettaglio.dettaglio.TrattenutaPensionati != null) recorddettaglio.TrattenutaPensionati = Convert.ToInt32(dettaglio.dettaglio.TrattenutaPensionati);
                            recorddettaglio.Dipendente = dettaglio.Dipendente.RagionprineVane;
                            recorddettaglio.CodiceFiscale = dettaglio.Dipendente.CodiceFiscale;
                            recorddettaglio.DataInizio = dettaglio.DataInizio;
                            // This cast throws when the event has no end date.
                            recorddettaglio.DataFine = (DateTime)(dettaglio.DataFine);
                            autorizzazione.AutorizzazioneCIGDettaglio.Add(recorddettaglio);
                        }
                    }
                }
            }
            return LAutorizzazioniCIG;
        }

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
                lapp = new ObservableCollection<Tabelle>(query);
            }
            return lapp;
        }

        public ObservableCollection<Aziende> GetAziende()
        {
            return LAziende;
        }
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
        public void Aggiorna(Autorizzazionicig TAutorizzazionicig)
        {
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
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
                    foreach (int iddettaglio in ris.IdDettagli)
                    {
                        DNROC.Remove(DNROC.autorizzazionecigdettaglio.FirstOrDefault(x => x.Id == iddettaglio));
                    }
                    foreach (int idsr41 in ris.IdSr41)
                    {
                        DNROC.Remove(DNROC.autorizzazionicigsr41.FirstOrDefault(x => x.Id == idsr41));
                    }
                }
				Libreria.GestioneDB.CopiaProprieta(TAutorizzazionicig, recordAuto);
                if (TAutorizzazionicig.Tipo == "A")
                {
                    if (TAutorizzazionicig.TipoContributo != null && TAutorizzazionicig.TipoContributo.Codice!="")
                    {
                        // The contribution code is stored as a number. When the
                        // additional-contribution flag is set, the code is raised by one.
                        recordAuto.ContributoAddizionaleDlgs1482015 = Convert.ToSByte(TAutorizzazionicig.TipoContributo.Codice);
                        if (TAutorizzazionicig.swContributoAddizionaleDlgs1482015==true) recordAuto.ContributoAddizionaleDlgs1482015 = (short?)(recordAuto.ContributoAddizionaleDlgs1482015 + 1);
                    }
                    // The authorization flag is true only when no detail row has swDlgs1482015
                    // set.
                    recordAuto.swDlgs1482015 = true;
                    foreach (var lapp in TAutorizzazionicig.AutorizzazioneCIGDettaglio)
                    {
                        if (lapp.swDlgs1482015 == true) recordAuto.swDlgs1482015 = false;
                    }
                }
                foreach (var lapp in TAutorizzazionicig.AutorizzazioneCIGDettaglio)
                {
                    Libreria.Model.autorizzazionecigdettaglio recorddettaglio = new Libreria.Model.autorizzazionecigdettaglio();
                    Libreria.GestioneDB.CopiaProprieta(lapp, recorddettaglio);
                    // The in-memory int amounts are narrowed to short for storage. Values outside
                    // the short range overflow.
                    if (lapp.ImportoANF != null) recorddettaglio.ImportoANF = (short)lapp.ImportoANF;
                    if (lapp.TrattenutaPensionati != null) recorddettaglio.TrattenutaPensionati = (short)lapp.TrattenutaPensionati;
                    recordAuto.autorizzazionecigdettaglio.Add(recorddettaglio);
                }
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
                            // SR41 rows with a non-zero Tipo are upserted: the row matching Tipo,
                            // Anno and Mese is reused, or a new one is added.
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
                DNROC.SaveChanges();
                // The database key is copied back so later saves of the same object update this
                // row and do not insert a new one.
                TAutorizzazionicig.Id = recordAuto.Id;
            }
        }
        public void Cancella(Autorizzazionicig TAutorizzazionicig)
        {
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                var deli = (from autorizzazionicig in DNROC.autorizzazionicig
                           where autorizzazionicig.Id == TAutorizzazionicig.Id
                           select new
                           {
                               autorizzazionicig,
                               autorizzazionecigdettaglio=autorizzazionicig.autorizzazionecigdettaglio.ToList(),
                               autorizzazionicigsr41=autorizzazionicig.autorizzazionicigsr41.ToList()
                           }).FirstOrDefault();
                if (deli != null)
                {
                    // Children are removed before the parent authorization, so the delete does not
                    // depend on a cascade rule in the database.
                    foreach(var x in deli.autorizzazionecigdettaglio)
                        DNROC.Remove(x);
                    foreach(var x in deli.autorizzazionicigsr41)
                        DNROC.Remove(x);
                    DNROC.Remove(deli.autorizzazionicig);
                    DNROC.SaveChanges();
                }
            }
        }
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
        /// For each incoming detail, any stored row with the same authorization and calculation row
        /// is removed, then all incoming rows are added again. Duplicates in the input are inserted
        /// more than once.
        /// </summary>
        public void AggiornaDettaglio(ObservableCollection<Autorizzazionecigdettaglio> lappdettaglio)
        {
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var recorddettaglio in lappdettaglio)
                {
                    var cancella = DNROC.autorizzazionecigdettaglio.FirstOrDefault(z => z.IdAutorizzazioneCIG == recorddettaglio.IdAutorizzazioneCIG && z.IdCedoliniEventiCalcoli == recorddettaglio.IdCedoliniEventiCalcoli);
                    if (cancella != null) DNROC.autorizzazionecigdettaglio.Remove(cancella);
                }
                foreach (var recorddettaglio in lappdettaglio)
                {
                    Libreria.Model.autorizzazionecigdettaglio model = new Libreria.Model.autorizzazionecigdettaglio();
                    DNROC.autorizzazionecigdettaglio.Add(model);
                    Libreria.GestioneDB.CopiaProprieta(recorddettaglio, model);
                }
                DNROC.SaveChanges();
            }
        }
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
                    // This cast throws when the birth date is null.
                    record.dataNascita = ((DateTime)dipendente.DataNascita).ToString("dd/MM/yyyy");
                    record.BfNascita = dipendente.LuogoNascita;
                    // Any value of Sesso other than "M" maps to the value 1.
                    record.sesso = dipendente.Sesso == "M" ? 0 : (rootBeneficiariBeneficiarioSesso)1;
                    record.indirizzoDomicilio = dipendente.TipologiaIndirizzoLegale.HasValue ? Libreria.GestioneTabelle.GestoreTabelle.GetDescrizione((byte)dipendente.TipologiaIndirizzoLegale) : string.Empty;
                    record.indirizzoDomicilio += dipendente.IndirizzoLegale;
                    record.indirizzoDomicilio += dipendente.NumeroCivicoLegale;
                    record.BfDomicilio = dipendente.ComuneLegale;
                    comuni=GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == dipendente.ComuneLegale);
                    // When the municipality is not found, the fallback values "00000" for the CAP
                    // and "1111111" for the phone are sent.
                    record.cap = comuni!=null?comuni.Cap.ToString() : "00000";
                    record.telefono = dipendente.TelefonoDomicilio != null ? dipendente.TelefonoDomicilio : "1111111";
                }
            }
            return record;
        }
        internal ObservableCollection<OreCig> LeggiOreCig(int idRapportoLavoro, DateTime datini, DateTime datfin)
        {
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                var ore = from Tpres in DNROC.presenze
                          where Tpres.IdRapportiLavoro == idRapportoLavoro && Tpres.Data >= datini && Tpres.Data <= datfin && Tpres.presenzecodici.Tipo == (int)Libreria.InfoGlobali.TipoPresenze.CIGOrarie
                          select new OreCig { Data = Tpres.Data, Ore = Tpres.Valore };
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
                // The competence month is stored as yyyymm. For example, year 2024 and month 3
                // give 202403.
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
                // This runs before any SaveChanges, so a payroll type just created still has no
                // database key here. The lookup and the foreign keys set below use the key the
                // context has at this point.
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
                tcedolinieventi.Tipo = "C";
                tcedolinieventi.SottoTipo = TAutorizzazionicigNuovoEvento.Tipo.Codice;
                tcedolinieventi.DataInizio = TAutorizzazionicigNuovoEvento.DataInizio;
                tcedolinieventi.DataFine = TAutorizzazionicigNuovoEvento.DataFine;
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

        internal int CercaMeseAutorizzazione(int id)
        {
            int datacigo = 0;
            Libreria.Model.autorizzazionecigdettaglio record;
            using (var DNROC = new LibreriaDBContext())
            {

                record = DNROC.autorizzazionecigdettaglio.
                    Include("cedolinieventicalcoli").
                    Include("cedolinieventicalcoli.cedolinieventi").
                    FirstOrDefault(x => x.IdAutorizzazioneCIG == id);

                // The month is taken as yyyymm from the start date of the first detail's event. It
                // is 0 when the authorization has no details.
                if (record != null) datacigo = record.cedolinieventicalcoli.cedolinieventi.DataInizio.Year * 100 + record.cedolinieventicalcoli.cedolinieventi.DataInizio.Month;
            }
            return datacigo;
        }

        internal GestioneAnagrafica.Model.Anagrafica GetAnagraficaStudio(int? idstudio)
        {
            using (var DNCOR = new LibreriaDBContext())
            {
                var studio = DNCOR.studio.FirstOrDefault(x => x.Id == idstudio);
                return GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(studio.IdAnagrafica);
            }
        }
        internal GestioneAnagrafica.Model.Anagrafica GetAnagraficaAzienda(int idazienda)
        {
            using (var DNCOR = new LibreriaDBContext())
            {
                var azienda = DNCOR.aziende.FirstOrDefault(x => x.Id == idazienda);
                return GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(azienda.IdAnagrafica);
            }
        }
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
                    // This throws when the municipality code is not in the municipality list.
                    documento.T2CAPCAN = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == azienda.anagrafica.ComuneLegale).CodiceAuto;
                    documento.T2BELFIORE = azienda.anagrafica.ComuneLegale;
                }
            }
        }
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
                // First throws when the calculation row does not exist.
                var ris = query.First();
                record.DataAssunzione = ris.Rapporto.DataAssunzione;
                record.DataLicenziamento = ris.Rapporto.DataLicenziamento;
                record.IdRapportoLavoro = ris.Rapporto.Id;
                record.IdRapportoLavoroVarianti = ris.Variante.Id;
                record.QualificaAssicurativa = ris.Qualifica.QualificaAssicurativa;
                record.ContoCorrente = ris.ContoCorrente;
                record.RetribuzioneMensile = ris.Cedolino.RetribuzioneMensile;
                // A part-time monthly pay is scaled up to full time. For example, 1200.00 at 60%
                // gives 1200 * 100 / 60 = 2000.00.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(ris.Cedolino.PercentualePartTime) && ris.Cedolino.PercentualePartTime != Percentuale)
                {
                    record.RetribuzioneMensile = Libreria.FunzioniNumeriche.Arrotonda((decimal)(record.RetribuzioneMensile * Percentuale) / (decimal)ris.Cedolino.PercentualePartTime, 2);
                }
                if (ris.Piede != null) record.ImportoAnf = ris.Piede.AnfCigPagamentoDiretto;
                decimal RetribuzioneOraria = Libreria.FunzioniNumeriche.ToDecimal(ris.Cedolino.RetribuzioneOraria);
                decimal RetribuzioneMensile = Libreria.FunzioniNumeriche.ToDecimal(record.RetribuzioneMensile);
                // Extra monthly payments beyond 12 are spread over the month. For example, 14
                // payments on 2000.00 add 2000 * 2 / 12 = 333.33. An hourly divisor of 173 then
                // adds 333.33 / 173 = 1.93 to the hourly pay.
                int? NumeroMensilita = ris.Contratto.NumeroMensilita - 12;
                decimal elem =Math.Round( RetribuzioneMensile * (decimal)NumeroMensilita / (decimal)12,2);
                record.RetribuzioneMensile += elem;
                elem = Math.Round((decimal)elem / (decimal)ris.Contratto.DivisoreOrario, 2);
                RetribuzioneOraria += elem;
                record.RetribuzioneOraria = RetribuzioneOraria;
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

        internal Covid19 CaricaDatiCovid(int idazienda,int mese, int anno)
        {
            // The window is the three whole months before the given month. For March 2024 it runs
            // from 1 December 2023 to 29 February 2024.
            DateTime datainizio = new DateTime(anno, mese, 1).AddMonths(-3);
            DateTime datafine = new DateTime(anno, mese, 1).AddDays(-1);
            Covid19 record = new Covid19();
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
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
                var ris = queryble.ToList().FirstOrDefault();
                record.NaturaGiuridica = LeggiNaturaGiuridica(ris.azienda.NaturaGiuridica);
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
                    // The representative is the lowest-Id holder of office 1, 2, 3, 7 or 13 whose
                    // appointment is still open after the window ends.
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
                // The headcount covers relationships not ended by the last day of the window.
                record.NumeroAddetti = ris.rapporti.Count();
                record.AssunzioniTreMesiSINO = ris.nuovirapporti.Count() > 0 ? "SI" : "NO";
                foreach (var x in ris.contratti)
                {
                    if (x.swpredefinito)
                    {
                        record.DescrizioneContratto = x.descrizione;
                        break;
                    }
                }
                // When no contract is marked as default, the first contract is used. First throws
                // when the company has no contracts.
                if (string.IsNullOrEmpty(record.DescrizioneContratto))
                    record.DescrizioneContratto = ris.contratti.First().descrizione;
            }
            return record;
        }

        internal void CaricaDatiAnf(Autorizzazionicig autorizzazione)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // Only SR41 rows with a non-null Tipo other than AnfTabDatiSr41 are appended to
                // the list already held, so calling this twice adds duplicates.
                foreach (var recordsr in DNROC.autorizzazionicigsr41.Where(x => x.IdAutorizzazioniCig == autorizzazione.Id && x.Tipo != null && x.Tipo != (int)Libreria.InfoGlobali.TipoCombo.AnfTabDatiSr41))
                {
                    Autorizzazionicigsr41 autorizzazionicigsr41 = new Autorizzazionicigsr41();
                    Libreria.GestioneDB.CopiaProprieta(recordsr, autorizzazionicigsr41);
                    autorizzazione.ListaSR41.Add(autorizzazionicigsr41);
                }
            }
        }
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
                var cedolinieventicalcoliold = DNCOR.cedolinieventicalcoli.FirstOrDefault(z => z.Id == record.IdCedoliniEventiCalcoli);
                var cedolinieventiold = DNCOR.cedolinieventi.FirstOrDefault(z => z.Id == cedolinieventicalcoliold.IdCedoliniEventi);
                // These are read before any change, so the old totals are still there for the
                // proportional split below. If OreIndennita, ImportoIndennita or
                // DifferenzeAccredito is null, .Value throws.
                decimal? OreTemp = cedolinieventiold.OreIndennita.Value;
                decimal? ImportoTemp = cedolinieventicalcoliold.ImportoIndennita.Value;
                decimal? AssenzaTemp = cedolinieventicalcoliold.DifferenzeAccredito.Value;
                // When the split-off range ends where the event ends, the old event is cut back to
                // end the day before that range. Otherwise the old event starts the day after the
                // split-off range ends.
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
                // DifferenzeAccredito is scaled like the amount but stored as short?, so the
                // fraction is truncated. The new row takes AssenzaTemp minus this value, so the
                // two rows still add up to the original total.
                cedolinieventicalcoliold.DifferenzeAccredito = (short?)((cedolinieventicalcoliold.DifferenzeAccredito / OreTemp)* cedolinieventicalcoliold.AssenzaLavoro);
                var cedolinieventinew = new Libreria.Model.cedolinieventi();
                Libreria.GestioneDB.CopiaProprieta(cedolinieventiold, cedolinieventinew);
                // The copy keeps every column but has Id reset to 0, so EF Core inserts it as a
                // new row and does not try to update the old key.
                cedolinieventinew.Id = 0;
                var cedolinieventicalcolinew = new Libreria.Model.cedolinieventicalcoli();
                Libreria.GestioneDB.CopiaProprieta(cedolinieventicalcoliold, cedolinieventicalcolinew);
                cedolinieventicalcolinew.Id = 0;
                DNCOR.cedolinieventi.Add(cedolinieventinew);
                DNCOR.cedolinieventicalcoli.Add(cedolinieventicalcolinew);
                cedolinieventinew.DataInizio = record.DataInizioEventiDividi;
                cedolinieventinew.DataFine = record.DataFineEventiDividi;
                cedolinieventinew.OreIndennita = record.OreIndennitaEventiDividi;
                // This reads the key before SaveChanges, so it holds whatever key the context gave
                // the untracked-then-added entity. The link rests on that key being the one that
                // gets written.
                cedolinieventicalcolinew.IdCedoliniEventi = cedolinieventinew.Id;
                cedolinieventicalcolinew.DataInizio = record.DataInizioEventiDividi;
                cedolinieventicalcolinew.DataFine = record.DataFineEventiDividi;
                cedolinieventicalcolinew.AssenzaLavoro = record.OreIndennitaEventiDividi;
                // The new row takes what the old row gave up, so the two amounts still add up to
                // the original. With 800.00 and 480.00 left on the old row, the new row gets
                // 320.00.
                cedolinieventicalcolinew.ImportoIndennita = ImportoTemp - cedolinieventicalcoliold.ImportoIndennita;
                cedolinieventicalcolinew.DifferenzeAccredito = (short?)(AssenzaTemp - cedolinieventicalcoliold.DifferenzeAccredito);
                DNCOR.SaveChanges();
            }
        }

    }
}
