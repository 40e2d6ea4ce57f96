/*
 * Loads lookup lists for the company in Libreria.InfoGlobali.IdAziendaCorrente and reads, writes
 * and deletes rows of the corrispettivi and corrispettiviconti tables, which are selected by
 * activity, sezionale and date. Every method creates its own LibreriaDBContext and disposes of it
 * before returning. Results are returned as Corrispettivi.Model objects filled by
 * Libreria.GestioneDB.CopiaProprieta rather than as the context's entities. Writes are committed
 * through Libreria.GestioneDB.Salvadati. Deleting a day first removes its corrispettiviconti rows
 * in a separately committed context and then its corrispettivi rows. CancellaPN deletes prima nota
 * entries for a period and causale through MovimentiContabili and reports the protocol numbers it
 * met.
 */
using Libreria.DataContext;
using Libreria.Model;
using Corrispettivi.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Microsoft.EntityFrameworkCore;
using System.Linq.Expressions;
using LibreriaContabilita;

namespace Corrispettivi.DataAccess
{
    /// <summary>
    /// Holds no fields, so every call depends only on its arguments,
    /// Libreria.InfoGlobali.IdAziendaCorrente and the context it opens itself.
    /// </summary>
    public class CorrispettiviProvider
    {
        public CorrispettiviProvider()
        {
        }
        /// <summary>
        /// Returns null when no aziende row has this id, or when its IdAnagrafica matches no
        /// anagrafica row, because the inner join drops it. Otherwise PartitaIva, RagionprineVane
        /// and CodiceFiscale come from anagrafica and the other fields from aziende.
        /// </summary>
        public Corrispettivi.Model.Aziende GetAzienda(int idazienda)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Corrispettivi.Model.Aziende Tazie = null;
                var aziendel = DNROC.aziende.Join(DNROC.anagrafica, azi => azi.IdAnagrafica, anagrafica => anagrafica.Id, (azi, anagrafica) => new { azi, anagrafica }).Where(h => h.azi.Id == idazienda).Select(q => new {
                    q.azi.Id,
                    q.azi.Codice,
                    q.azi.IdAnagrafica,
                    PartitaIva = q.anagrafica.PartitaIva,
                    RagionprineVane = q.anagrafica.RagionprineVane,
                    CodiceFiscale = q.anagrafica.CodiceFiscale,
                    q.azi.EsercizioCorrente,
                    q.azi.StudioInizioRapporto,
                    q.azi.StudioFineRapporto,
                    q.azi.StatoSocieta,
                    q.azi.PeriodoContabilitaInizio,
                    q.azi.PeriodoContabilitaFine,
                    q.azi.StrutturaBilancio
                }).ToList().FirstOrDefault();
                // Fields are copied one by one from the projection, so a new column has to be
                // added both to the Select above and here.
                if (aziendel != null)
                {
                    Tazie = new Corrispettivi.Model.Aziende();
                    Tazie.Id = aziendel.Id;
                    Tazie.Codice = aziendel.Codice;
                    Tazie.IdAnagrafica = aziendel.IdAnagrafica;
                    Tazie.PartitaIva = aziendel.PartitaIva;
                    Tazie.RagionprineVane = aziendel.RagionprineVane;
                    Tazie.CodiceFiscale = aziendel.CodiceFiscale;
                    Tazie.EsercizioCorrente = aziendel.EsercizioCorrente;
                    Tazie.StudioInizioRapporto = aziendel.StudioInizioRapporto;
                    Tazie.StudioFineRapporto = aziendel.StudioFineRapporto;
                    Tazie.StatoSocieta = aziendel.StatoSocieta;
                    Tazie.PeriodoContabilitaInizio = aziendel.PeriodoContabilitaInizio;
                    Tazie.PeriodoContabilitaFine = aziendel.PeriodoContabilitaFine;
                    Tazie.StrutturaBilancio = aziendel.StrutturaBilancio;
                }
                return Tazie;
            }
        }
        /// <summary>
        /// Lists the current company's activities, keeping rows whose swAttivitaNoContabile is null
        /// or false and dropping only those set to true. Each activity carries its
        /// aziendeattivitadatiannuali rows in ListaEsercizi. Unlike the other Carica methods, it
        /// adds no blank first entry.
        /// </summary>
        public ObservableCollection<Corrispettivi.Model.Aziendeattivita> CaricaAttivita()
        {
            ObservableCollection<Corrispettivi.Model.Aziendeattivita> listaa = new ObservableCollection<Corrispettivi.Model.Aziendeattivita>();
            Corrispettivi.Model.Aziendeattivita aa = new Corrispettivi.Model.Aziendeattivita();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The nested ToList inside the projection makes the annual rows part of the outer
                // query's result, so the loops below need no database access.
                var ListaAttivita = DNROC.aziendeattivita.Where(attivita => attivita.IdAziende == Libreria.InfoGlobali.IdAziendaCorrente && (attivita.swAttivitaNoContabile == null || attivita.swAttivitaNoContabile == false)).Select(attivita => new
                {
                    attivita.Id,
                    attivita.Codice,
                    attivita.Descrizione,
                    attivita.DataInizioAttivita,
                    attivita.DataFineAttivita,
                    atd = DNROC.aziendeattivitadatiannuali.Where(da => da.IdAttivita == attivita.Id).ToList()
                }).ToList();
                foreach (var itema in ListaAttivita)
                {
                    aa = new Corrispettivi.Model.Aziendeattivita();
                    aa.Id = itema.Id;
                    aa.Codice = itema.Codice;
                    aa.Descrizione = itema.Descrizione;
                    aa.DataInizioAttivita = itema.DataInizioAttivita;
                    aa.DataFineAttivita = itema.DataFineAttivita;
                    // ListaEsercizi is always a new collection, and it stays empty when the
                    // activity has no annual rows.
                    aa.ListaEsercizi = new ObservableCollection<Corrispettivi.Model.Aziendeattivitadatiannuali>();
                    foreach (var itemd in itema.atd)
                    {
                        Corrispettivi.Model.Aziendeattivitadatiannuali aad = new Corrispettivi.Model.Aziendeattivitadatiannuali();
                        // CopiaProprieta takes the source first and the destination second, the
                        // same order used everywhere in this class: entity to model when loading,
                        // model to entity when saving.
                        Libreria.GestioneDB.CopiaProprieta<aziendeattivitadatiannuali, Corrispettivi.Model.Aziendeattivitadatiannuali>(itemd,aad);
                        aa.ListaEsercizi.Add(aad);
                    }
                    listaa.Add(aa);
                }
                return listaa;
            }
        }
        /// <summary>
        /// The list starts with an empty Aziendeappaltocommessa, so index 0 is a blank entry and
        /// the real rows follow; code that counts or indexes the result must allow for it. Rows are
        /// chosen through the IdAzienda of their aziendeappalto, not through a column of their own.
        /// </summary>
        public ObservableCollection<Corrispettivi.Model.Aziendeappaltocommessa> CaricaCommesse()
        {
            ObservableCollection<Corrispettivi.Model.Aziendeappaltocommessa> listaa = new ObservableCollection<Corrispettivi.Model.Aziendeappaltocommessa>();
            Corrispettivi.Model.Aziendeappaltocommessa aa = new Corrispettivi.Model.Aziendeappaltocommessa();
            listaa.Add(aa);
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (var item in DNROC.aziendeappaltocommessa.Where(x => x.aziendeappalto.IdAzienda == Libreria.InfoGlobali.IdAziendaCorrente).ToList())
                {
                    aa = new Corrispettivi.Model.Aziendeappaltocommessa();
                    Libreria.GestioneDB.CopiaProprieta<aziendeappaltocommessa, Corrispettivi.Model.Aziendeappaltocommessa>(item,aa);
                    listaa.Add(aa);
                }
                return listaa;
            }
        }
        /// <summary>
        /// Has the same shape as CaricaCommesse: a blank entry first, then the current company's
        /// rows filtered on their own IdAzienda.
        /// </summary>
        public ObservableCollection<Corrispettivi.Model.Aziendecantieri> CaricaCantieri()
        {
            ObservableCollection<Corrispettivi.Model.Aziendecantieri> listaa = new ObservableCollection<Corrispettivi.Model.Aziendecantieri>();
            Corrispettivi.Model.Aziendecantieri aa = new Corrispettivi.Model.Aziendecantieri();
            listaa.Add(aa);
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (var item in DNROC.aziendecantieri.Where(x => x.IdAzienda == Libreria.InfoGlobali.IdAziendaCorrente).ToList())
                {
                    aa = new Corrispettivi.Model.Aziendecantieri();
                    Libreria.GestioneDB.CopiaProprieta<aziendecantieri, Corrispettivi.Model.Aziendecantieri>(item,aa);
                    listaa.Add(aa);
                }
                return listaa;
            }
        }
        /// <summary>
        /// Also starts with a blank entry, but loads every centricosto row with no company filter.
        /// </summary>
        public ObservableCollection<Corrispettivi.Model.Centricosto> CaricaCentriCosto()
        {
            ObservableCollection<Corrispettivi.Model.Centricosto> listaa = new ObservableCollection<Corrispettivi.Model.Centricosto>();
            Corrispettivi.Model.Centricosto aa = new Corrispettivi.Model.Centricosto();
            listaa.Add(aa);
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Enumerating the DbSet directly runs the query here, while the context is still
                // open.
                foreach (var item in DNROC.centricosto)
                {
                    aa = new Corrispettivi.Model.Centricosto();
                    Libreria.GestioneDB.CopiaProprieta<centricosto, Corrispettivi.Model.Centricosto>(item,aa);
                    listaa.Add(aa);
                }
                return listaa;
            }
        }
        /// <summary>
        /// Returns true as soon as raccordihotel holds any row at all; the content of that row is
        /// never read.
        /// </summary>
        internal bool LeggiRaccordi()
        {
            bool ret = false;
            using (Libreria.DataContext.LibreriaDBContext MDContext = new Libreria.DataContext.LibreriaDBContext())
            {
                raccordihotel raccordi = MDContext.raccordihotel.FirstOrDefault();
                if (raccordi != null) ret = true;
            }
                return ret;
        }
        /// <summary>
        /// Both ends of the date range are inclusive and are compared as full DateTime values. No
        /// OrderBy is applied, so rows come back in the order the database returns them.
        /// </summary>
        internal ObservableCollection<Corrispettivi.Model.Corrispettivi> GetCorrispettivi(int idattivita, int sezionale, DateTime datainizio, DateTime datafine)
        {
            ObservableCollection<Corrispettivi.Model.Corrispettivi> ListaCorrispett = new ObservableCollection<Corrispettivi.Model.Corrispettivi>();
            using (Libreria.DataContext.LibreriaDBContext MDContext = new Libreria.DataContext.LibreriaDBContext())
            {
                var lacor = MDContext.corrispettivi.Where(Tco => Tco.IdAttivita == idattivita).Where(Tco => Tco.Sezionale == sezionale)
                        .Where(Tco => Tco.DataCorrispettivi >= datainizio && Tco.DataCorrispettivi <= datafine).Select(co => new
                        {
                            co
                        }).ToList();
                foreach (var v in lacor)
                {
                    Corrispettivi.Model.Corrispettivi aco = new Corrispettivi.Model.Corrispettivi();
                    Libreria.GestioneDB.CopiaProprieta(v.co, aco);
                    ListaCorrispett.Add(aco);
                }
            }
            return ListaCorrispett;
        }
        /// <summary>
        /// Applies each row in turn. A null or zero ImportoCorrispettivo deletes the stored row
        /// when Id is not 0 and does nothing for a new row. Any other amount inserts when Id is 0
        /// and otherwise overwrites the stored row with every property. Example: {Id 0, 50}, {Id 7,
        /// 0} and {Id 9, 30} give one insert, the deletion of row 7 and an update of row 9.
        /// </summary>
        internal void Aggiorna(ObservableCollection<Corrispettivi.Model.Corrispettivi> ListaCorrispettivi)
        {
            using (Libreria.DataContext.LibreriaDBContext MDContext = new Libreria.DataContext.LibreriaDBContext())
            {
            foreach (Corrispettivi.Model.Corrispettivi itemc in ListaCorrispettivi)
            {
                corrispettivi tmpcorr = null;
                if (Libreria.FunzioniNumeriche.IsNullOrZero(itemc.ImportoCorrispettivo))
                {
                    if (itemc.Id != 0)
                    {
                        tmpcorr = MDContext.corrispettivi.FirstOrDefault(z => z.Id == itemc.Id);
                        MDContext.corrispettivi.Remove(tmpcorr);
                    }
                }
                else
                {
                    if (itemc.Id == 0)
                        tmpcorr = new corrispettivi();
                    else
                        tmpcorr = MDContext.corrispettivi.FirstOrDefault(z => z.Id == itemc.Id);
                    Libreria.GestioneDB.CopiaProprieta<Corrispettivi.Model.Corrispettivi, corrispettivi>(itemc, tmpcorr);
                    if (itemc.Id == 0)
                        MDContext.corrispettivi.Add(tmpcorr);
                }
                // Salvadati runs once per item, so each row is committed on its own. A failed save
                // does not stop the later items, and a skipped zero row reaches here with nothing
                // pending.
                bool ret = Libreria.GestioneDB.Salvadati(MDContext);
                if (ret)
                {
                    // When the save succeeded but the entity still reports Id 0, it is removed and
                    // added again, with each step committed by SaveChanges directly rather than
                    // through Salvadati.
                    if (tmpcorr != null && tmpcorr.Id == 0)
                    {
                        MDContext.corrispettivi.Remove(tmpcorr);
                        MDContext.SaveChanges();
                        MDContext.corrispettivi.Add(tmpcorr);
                        MDContext.SaveChanges();
                    }
                }
            }
            }
        }
        /// <summary>
        /// Single-row form of Aggiorna with the same rules: a zero or null amount deletes an
        /// existing row, any other amount inserts or updates, and then one save runs.
        /// </summary>
        internal void AggiornaGiorno(Corrispettivi.Model.Corrispettivi corr)
        {
            using (Libreria.DataContext.LibreriaDBContext MDContext = new Libreria.DataContext.LibreriaDBContext())
            {
                corrispettivi tmpcorr = null;
                if (Libreria.FunzioniNumeriche.IsNullOrZero(corr.ImportoCorrispettivo))
                {
                    if (corr.Id != 0)
                    {
                        tmpcorr = MDContext.corrispettivi.FirstOrDefault(z => z.Id == corr.Id);
                        MDContext.corrispettivi.Remove(tmpcorr);
                    }
                }
                else
                {
                    if (corr.Id == 0)
                        tmpcorr = new corrispettivi();
                    else
                        tmpcorr = MDContext.corrispettivi.FirstOrDefault(z => z.Id == corr.Id);
                    Libreria.GestioneDB.CopiaProprieta<Corrispettivi.Model.Corrispettivi, corrispettivi>(corr, tmpcorr);
                    if (corr.Id == 0)
                        MDContext.corrispettivi.Add(tmpcorr);
                }
                bool ret = Libreria.GestioneDB.Salvadati(MDContext);
                if (ret)
                {
                    if (tmpcorr != null && tmpcorr.Id == 0)
                    {
                        MDContext.corrispettivi.Remove(tmpcorr);
                        MDContext.SaveChanges();
                        MDContext.corrispettivi.Add(tmpcorr);
                        MDContext.SaveChanges();
                    }
                }
            }
        }
        /// <summary>
        /// Walks from datainizio to datafine inclusive, one day at a time. For each day it first
        /// deletes the corrispettiviconti rows through CancellaConti, which commits at once, and
        /// then queues the corrispettivi rows for removal in this context. Example: 1 to 3 March at
        /// midnight visits 1, 2 and 3 March.
        /// </summary>
        internal bool Cancella(int attivita, int sezionale, DateTime datainizio, DateTime datafine)
        {
            bool valora = true;
            using (Libreria.DataContext.LibreriaDBContext MDContext = new Libreria.DataContext.LibreriaDBContext())
            {
                DateTime datacorri = datainizio;
                // Each day is datainizio plus whole days and keeps its time part, and rows are
                // matched by exact equality. A datainizio carrying a time of day therefore matches
                // only rows stored with that same time.
                for (; datacorri <= datafine; datacorri = datacorri.AddDays(1))
                {
                    valora = CancellaConti(attivita, sezionale, datacorri);
                    // When a split delete fails, the loop stops. The removals already queued for
                    // earlier days are still committed by the save below, and the result of that
                    // save replaces the false returned here.
                    if (!valora)
                    {
                        break;
                    }
                    foreach (corrispettivi corr in MDContext.corrispettivi.Where(x => x.IdAttivita == attivita && x.Sezionale == sezionale && x.DataCorrispettivi == datacorri).ToList())
                    {
                        MDContext.corrispettivi.Remove(corr);
                    }
                }
                valora = Libreria.GestioneDB.Salvadati(MDContext);
            }
            return valora;
        }
        /// <summary>
        /// One-day form of Cancella. If CancellaConti fails, it returns before touching
        /// corrispettivi, and the result of the final save is not reported to the caller.
        /// </summary>
        internal void CancellaGiorno(int attivita, int sezionale, DateTime datacanc)
        {
            bool valora = true;
            using (Libreria.DataContext.LibreriaDBContext MDContext = new Libreria.DataContext.LibreriaDBContext())
            {
                valora = CancellaConti(attivita, sezionale, datacanc);
                if (!valora)
                    return;
                foreach (corrispettivi corr in MDContext.corrispettivi.Where(x => x.IdAttivita == attivita && x.Sezionale == sezionale && x.DataCorrispettivi == datacanc).ToList())
                {
                    MDContext.corrispettivi.Remove(corr);
                }
                valora = Libreria.GestioneDB.Salvadati(MDContext);
            }
        }
        /// <summary>
        /// Reads the split rows for one activity, sezionale and exact date, then sorts the copied
        /// models by Id ascending in memory after the context has closed.
        /// </summary>
        internal ObservableCollection<Corrispettivi.Model.Corrispettiviconti> LeggiCorrispettiviConti(int idattivita, int sezionale, DateTime DataCorrispettivoConti)
        {
            ObservableCollection<Corrispettivi.Model.Corrispettiviconti> ListaCorrispett = new ObservableCollection<Corrispettivi.Model.Corrispettiviconti>();
            using (Libreria.DataContext.LibreriaDBContext MDContext = new Libreria.DataContext.LibreriaDBContext())
            {
                var lacor = MDContext.corrispettiviconti.Where(Tco => Tco.IdAttivita == idattivita).Where(Tco => Tco.Sezionale == sezionale).Where(Tco => Tco.DataCorrispettivi == DataCorrispettivoConti)
                                                       .Select(co => new { co }).ToList();
                foreach (var v in lacor)
                {
                    Corrispettivi.Model.Corrispettiviconti aco = new Corrispettivi.Model.Corrispettiviconti();
                    Libreria.GestioneDB.CopiaProprieta(v.co, aco);
                    ListaCorrispett.Add(aco);
                }
            }
            ObservableCollection<Corrispettivi.Model.Corrispettiviconti> ctemp = new ObservableCollection<Corrispettivi.Model.Corrispettiviconti>(ListaCorrispett.OrderBy(o => o.Id).ToList());
            return ctemp;
        }
        /// <summary>
        /// Overload that takes an inclusive date range and also requires an exact CodiceIva match;
        /// its results are sorted by Id in the same way.
        /// </summary>
        internal ObservableCollection<Corrispettivi.Model.Corrispettiviconti> LeggiCorrispettiviConti(int idattivita, int sezionale, DateTime datainizio, DateTime datafine, string codiceiva)
        {
            ObservableCollection<Corrispettivi.Model.Corrispettiviconti> ListaCorrispett = new ObservableCollection<Corrispettivi.Model.Corrispettiviconti>();
            using (Libreria.DataContext.LibreriaDBContext MDContext = new Libreria.DataContext.LibreriaDBContext())
            {
                var lacor = MDContext.corrispettiviconti.Where(Tco => Tco.IdAttivita == idattivita).Where(Tco => Tco.Sezionale == sezionale).Where(Tco => Tco.DataCorrispettivi >= datainizio && Tco.DataCorrispettivi <= datafine).Where(Tco => Tco.CodiceIva == codiceiva).Select(co => new { co }).ToList();
                foreach (var v in lacor)
                {
                    Corrispettivi.Model.Corrispettiviconti aco = new Corrispettivi.Model.Corrispettiviconti();
                    Libreria.GestioneDB.CopiaProprieta(v.co, aco);
                    ListaCorrispett.Add(aco);
                }
            }
            ObservableCollection<Corrispettivi.Model.Corrispettiviconti> ctemp = new ObservableCollection<Corrispettivi.Model.Corrispettiviconti>(ListaCorrispett.OrderBy(o => o.Id).ToList());
            return ctemp;
        }
        /// <summary>
        /// Inserts the split row when Id is 0; otherwise it overwrites the stored row with every
        /// property of itemdarec. It then saves once.
        /// </summary>
        internal void AggiornaConto(Corrispettivi.Model.Corrispettiviconti itemdarec)
        {
            using (Libreria.DataContext.LibreriaDBContext MDContext = new Libreria.DataContext.LibreriaDBContext())
            {
                corrispettiviconti tmpcorr = null;
                if (itemdarec.Id == 0)
                    tmpcorr = new corrispettiviconti();
                else
                    tmpcorr = MDContext.corrispettiviconti.FirstOrDefault(z => z.Id == itemdarec.Id);
                Libreria.GestioneDB.CopiaProprieta<Corrispettivi.Model.Corrispettiviconti, corrispettiviconti>(itemdarec, tmpcorr);
                if (itemdarec.Id == 0)
                    MDContext.corrispettiviconti.Add(tmpcorr);
                bool ret = Libreria.GestioneDB.Salvadati(MDContext);
                if (ret)
                {
                    // Unlike the daily totals, a split row is saved even when bridator amount is zero.
                    // tmpcorr is null only when the id was not found, and then CopiaProprieta
                    // receives null.
                    if (tmpcorr.Id == 0)
                    {
                        MDContext.corrispettiviconti.Remove(tmpcorr);
                        MDContext.SaveChanges();
                        MDContext.corrispettiviconti.Add(tmpcorr);
                        MDContext.SaveChanges();
                    }
                }
            }
        }
        /// <summary>
        /// Deletes a single split row by id and returns the result of Salvadati.
        /// </summary>
        internal bool CancellaConto(int id)
        {
            using (Libreria.DataContext.LibreriaDBContext MDContext = new Libreria.DataContext.LibreriaDBContext())
            {
                // A missing id is not an error: the save still runs with no pending change, and
                // bridator result is returned.
                Libreria.Model.corrispettiviconti tmpcorr = MDContext.corrispettiviconti.FirstOrDefault(z => z.Id == id);
                if (tmpcorr != null)
                {
                    MDContext.corrispettiviconti.Remove(tmpcorr);
                }
                bool ret = Libreria.GestioneDB.Salvadati(MDContext);
                return ret;
            }
        }
        /// <summary>
        /// Removes every split row for the activity, sezionale and exact date, and returns the
        /// result of Salvadati; when nothing matches, the save still runs and its result is
        /// returned.
        /// </summary>
        private bool CancellaConti(int attivita, int sezionale, DateTime datacorri)
        {
            bool valora = true;
            // This uses bridator own context and commits at once. Callers' later saves cannot roll this
            // delete back.
            using (Libreria.DataContext.LibreriaDBContext MDContext = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (corrispettiviconti corr in MDContext.corrispettiviconti.Where(x => x.IdAttivita == attivita && x.Sezionale == sezionale && x.DataCorrispettivi == datacorri).ToList())
                {
                    MDContext.corrispettiviconti.Remove(corr);
                }
                valora = Libreria.GestioneDB.Salvadati(MDContext);
            }
            return valora;
        }
        /// <summary>
        /// Deletes the prima nota entries of one company, activity, year and causale registered
        /// between the two dates inclusive, each through MovimentiContabili.CancellaPN. It returns
        /// the first and the last non-zero ProtocolloIva met, each padded to six digits and joined.
        /// Example: protocols 12, null and 45 give "000012000045"; a single protocol 7 gives
        /// "000007000007"; none gives an empty string.
        /// </summary>
        internal string CancellaPN(int idAzienda, int idattivita, int anno, DateTime datainiziomese, DateTime datafinemese, LibreriaContabilita.Model.Causalicontabili causale)
        {
            string protpartita1 = string.Empty;
            string protpartidoppia = string.Empty;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Ids and protocols are loaded with ToList before any deletion, so removing
                // entries cannot disturb the loop. There is no OrderBy, so "first" and "last"
                // follow the order the database returns.
                var lpn = DNROC.primanota.Where(Tpn => Tpn.IdAzienda == idAzienda).Where(Tpn => Tpn.IdAttivita == idattivita).Where(Tpn => Tpn.Esercizio == anno)
                                .Where(Tpn => Tpn.DataRegistrazione >= datainiziomese && Tpn.DataRegistrazione <= datafinemese).Where(Tpn => Tpn.IdCausaleContabile == causale.Id)
                                                       .Select(Tpn => new { id = Tpn.Id, protocollo = Tpn.ProtocolloIva }).ToList();
                foreach (var pn in lpn)
                {
                    // protpartita1 is set only once, by the first non-zero protocol.
                    // protpartidoppia is overwritten by every non-zero protocol and so ends as the
                    // last one.
                    if (string.IsNullOrEmpty(protpartita1))
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(pn.protocollo))
                            protpartita1 = pn.protocollo.Value.ToString("000000");
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(pn.protocollo))
                        protpartidoppia = pn.protocollo.Value.ToString("000000");
                    MovimentiContabili.CancellaPN(pn.id, false, 0, 0, null);
                }
            }
            protpartita1 = protpartita1 + protpartidoppia;
            return protpartita1;
        }
    }
}
