/*
 * Reads one company's payslips for one month from the database and turns each row and its related
 * rows into the part's model objects. CalcoliMensiliVVM.CalcolaDati then processes these objects
 * one by one. Two further database routines sit alongside it. One tells whether any wage-subsidy
 * event of the month lacks an authorisation number. The other adds, to the Uniemens rows of a
 * fixed later year and the given month, the revaluation of treasury severance quotas built up over
 * a fixed range of years. Each method opens and disposes its own context, so no state is shared
 * between calls.
 */
using CalcoliMensili.Model;
using GestioneAnagrafica.DataAccess;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Anagrafica = GestioneAnagrafica.Model.Anagrafica;

namespace CalcoliMensili.DataAccess
{
    /// <summary>
    /// The month's payslips that the monthly calculations read, and the checks that Calcolo runs
    /// around them.
    /// </summary>
    public partial class CalcoliMensiliProvider
    {
        /// <summary>
        /// The company's payslips of the month (competence year*100+month), ordered by tax code,
        /// each with its relationship, variant, qualification, contract, registry, type, footer,
        /// pay lines (with their pay item), bodies, events, attendance, severance data and
        /// contractor hours, copied into the part's models.
        /// </summary>
        internal ObservableCollection<Cedolini> CaricaCedolini(int idazienda, int anno, int mese)
        {
            // The month is matched in the yyyymm form stored in the payslip type's MeseCompetenza.
            // For example, month 7 of year A gives A*100+7.
            int mesecompetenza = anno * 100 + mese;
            // This is the first day of the month. Attendance rows dated before it go to the
            // previous-month list further down.
            DateTime primogiorno = new DateTime(anno, mese, 1);
            ObservableCollection<Cedolini> lista = new ObservableCollection<Cedolini>();
            // Pay items are loaded once, before the query, so each pay line is matched to its item
            // in memory rather than by one query per line. A line whose IdVoce is not in the list
            // gets a null Voce, and the later steps filter such lines out.
            ObservableCollection<Vocipaga> listavoci = GetVocipaga();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // AsSplitQuery loads each Include as its own SQL query instead of one join that
                // would multiply rows across the many collections. AsNoTracking skips change
                // tracking because the rows are only copied. Ordering by tax code and then Id
                // keeps each worker's payslips together and in a stable order.
                var query = db.cedolini
                    .Include(z => z.cedolinitipi)
                    .Include(z => z.rapportilavorovarianti).ThenInclude(z => z.rapportilavoro).ThenInclude(z => z.anagrafica)
                    .Include(z => z.rapportilavorovarianti).ThenInclude(z => z.qualifiche)
                    .Include(z => z.rapportilavorovarianti).ThenInclude(z => z.contratti)
                    .Include(z => z.cedolinipiede)
                    .Include(z => z.cedolinicorpo)
                    .Include(z => z.cedolinienti)
                    .Include(z => z.cedolinieventicalcoli).ThenInclude(z => z.cedolinieventi)
                    .Include(z => z.presenze)
                    .Include(z => z.cedolinitfr)
                    .Include(z => z.cedolinidmag)
                    .Include(z => z.cedolinicommesse).ThenInclude(z => z.aziendeappaltocommessa).ThenInclude(z => z.aziendeappalto).ThenInclude(z => z.anagrafica_IDCommittente)
                    .Where(z => z.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda && z.cedolinitipi.MeseCompetenza == mesecompetenza)
                    .OrderBy(z => z.rapportilavorovarianti.rapportilavoro.anagrafica.CodiceFiscale)
                    .ThenBy(z => z.Id)
                    .AsSplitQuery()
                    .AsNoTracking();
                foreach (Libreria.Model.cedolini record in query)
                {
                    Cedolini cedolino = new Cedolini();
                    // This copies matching properties from the entity to the model. The nested
                    // copies that follow fill the related objects one by one.
                    GestioneDB.CopiaProprieta(record, cedolino);
                    var variante = record.rapportilavorovarianti;
                    cedolino.Variante = GestioneDB.CopiaProprieta(variante, new Rapportilavorovarianti());
                    cedolino.Rapporto = GestioneDB.CopiaProprieta(variante.rapportilavoro, new Rapportilavoro());
                    cedolino.Anagrafica = GestioneDB.CopiaProprieta(variante.rapportilavoro.anagrafica, new Anagrafica());
                    cedolino.Qualifica = GestioneDB.CopiaProprieta(variante.qualifiche, new Qualifiche());
                    cedolino.Contratto = GestioneDB.CopiaProprieta(variante.contratti, new Contratti());
                    cedolino.ProgressivoAssunzione = variante.rapportilavoro.ProgressivoAssunzione;
                    // Only the registry is null-checked here. NomeDipendente is the name
                    // CalcolaDati writes into its report messages.
                    cedolino.NomeDipendente = variante.rapportilavoro.anagrafica?.RagionprineVane;

                    // The type's month and year parts are read from its yyyymm periods.
                    cedolino.TipoCedolino = GestioneDB.CopiaProprieta(record.cedolinitipi, new Cedolinitipi());
                    // % 100 keeps the last two digits as the month and / 100 keeps the rest as the
                    // year. For example, a value of Y*100+11 gives MMCompetenza 11 and
                    // AACompetenza Y.
                    cedolino.TipoCedolino.MMCompetenza = record.cedolinitipi.MeseCompetenza % 100;
                    cedolino.TipoCedolino.AACompetenza = record.cedolinitipi.MeseCompetenza / 100;
                    cedolino.TipoCedolino.MMFiscale = record.cedolinitipi.MeseFiscale % 100;
                    cedolino.TipoCedolino.AAFiscale = record.cedolinitipi.MeseFiscale / 100;

                    // Only the first footer and the first severance row are used. When none
                    // exists, Piede or DatiTfr stays null, and CalcolaCedolino skips any payslip
                    // without a footer.
                    var piede = record.cedolinipiede.FirstOrDefault();
                    if (piede != null) cedolino.Piede = GestioneDB.CopiaProprieta(piede, new Cedolinipiede());
                    var tfr = record.cedolinitfr.FirstOrDefault();
                    if (tfr != null) cedolino.DatiTfr = GestioneDB.CopiaProprieta(tfr, new Cedolinitfr());

                    cedolino.Vocicorpo = new ObservableCollection<Cedolinicorpo>();
                    // Pay lines are kept in Id order, so later searches such as "first line with a
                    // notice start date" see them in insertion order.
                    foreach (var riga in record.cedolinicorpo.OrderBy(z => z.Id))
                    {
                        Cedolinicorpo corpo = GestioneDB.CopiaProprieta(riga, new Cedolinicorpo());
                        corpo.Voce = listavoci.FirstOrDefault(z => z.Id == riga.IdVoce);
                        cedolino.Vocicorpo.Add(corpo);
                    }

                    cedolino.Enti = new ObservableCollection<Cedolinienti>();
                    foreach (var ente in record.cedolinienti)
                        cedolino.Enti.Add(GestioneDB.CopiaProprieta(ente, new Cedolinienti()));

                    cedolino.Eventimese = new ObservableCollection<Cedolinieventicalcoli>();
                    foreach (var calcolo in record.cedolinieventicalcoli)
                    {
                        Cedolinieventicalcoli evento = GestioneDB.CopiaProprieta(calcolo, new Cedolinieventicalcoli());
                        // The event definition may be missing. RegistraGiorniCedolino skips any
                        // calculation whose Evento is null.
                        if (calcolo.cedolinieventi != null) evento.Evento = GestioneDB.CopiaProprieta(calcolo.cedolinieventi, new Cedolinieventi());
                        cedolino.Eventimese.Add(evento);
                    }

                    // Attendance rows of the month feed the Uniemens days; rows dated before the
                    // month (shifted calendars) go to the previous-month list.
                    cedolino.Presenze = new ObservableCollection<Presenze>();
                    cedolino.PresenzeEmens = new ObservableCollection<PresenzeEmens>();
                    cedolino.PresenzeEmensMesePrecedente = new ObservableCollection<PresenzeEmens>();
                    // Sorting by date keeps the day lists in calendar order. swLavorato is set
                    // only for a day with a non-zero value and no attendance code, while
                    // swRetribuito is set for any day with a non-zero value. For example, Valore 8
                    // with a code gives a day that is paid but not worked.
                    foreach (var presenza in record.presenze.OrderBy(z => z.Data))
                    {
                        PresenzeEmens giorno = new PresenzeEmens
                        {
                            Data = presenza.Data,
                            Valore = presenza.Valore,
                            IdCodicePresenza = presenza.IdCodicePresenza,
                            swLavorato = presenza.IdCodicePresenza == null && !FunzioniNumeriche.IsNullOrZero(presenza.Valore),
                            swRetribuito = !FunzioniNumeriche.IsNullOrZero(presenza.Valore)
                        };
                        if (presenza.Data < primogiorno) cedolino.PresenzeEmensMesePrecedente.Add(giorno);
                        else cedolino.PresenzeEmens.Add(giorno);
                        // Every attendance row, including those of the previous month, also goes
                        // into the plain Presenze list, carrying only its date and value.
                        cedolino.Presenze.Add(new Presenze { Data = presenza.Data, Valore = presenza.Valore });
                    }

                    cedolino.ListaCedoliniDMAG = new ObservableCollection<Cedolinidmag>();
                    foreach (var dmag in record.cedolinidmag)
                        cedolino.ListaCedoliniDMAG.Add(GestioneDB.CopiaProprieta(dmag, new Cedolinidmag()));

                    // Contractor hours: the contractor is the principal of the contract that the
                    // job belongs to.
                    cedolino.ListaCedoliniCommesse = new ObservableCollection<Cedolinicommesse>();
                    foreach (var commessa in record.cedolinicommesse)
                    {
                        cedolino.ListaCedoliniCommesse.Add(new Cedolinicommesse
                        {
                            Id = commessa.Id,
                            CodiceFiscaleCommittente = commessa.aziendeappaltocommessa?.aziendeappalto?.anagrafica_IDCommittente?.CodiceFiscale ?? string.Empty,
                            OreLavorate = commessa.OreOrdinarie ?? 0,
                            OreStraordinario = commessa.OreStraordinario ?? 0
                        });
                    }
                    // A payslip counts as having a contractor when at least one job resolved to a
                    // non-empty tax code. CalcolaTributiCedolino then posts its 1001 tax through
                    // the contractor routine.
                    cedolino.swCommittente = cedolino.ListaCedoliniCommesse.Any(z => z.CodiceFiscaleCommittente != "");
                    lista.Add(cedolino);
                }
            }
            // The list is empty when the company has no payslip in that month, and CalcolaDati
            // then reports a count of 0.
            return lista;
        }

        /// <summary>
        /// True when a wage-subsidy (CIG) event of the company's payslips of the month is tied to
        /// no authorisation, or to one with no number: the ticket that the return needs.
        /// </summary>
        internal bool ControlloCIGSenzaTicket(int idazienda, int anno, int mese)
        {
            // This is the same yyyymm form that CaricaCedolini matches against MeseCompetenza.
            int mesecompetenza = anno * 100 + mese;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The whole test runs in the database as one existence check. An event of type C
                // counts when none of its authorisation details points to an authorisation with a
                // non-null, non-empty number, which includes an event with no details at all.
                return db.cedolinieventicalcoli.Any(z => z.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda &&
                                                         z.cedolini.cedolinitipi.MeseCompetenza == mesecompetenza &&
                                                         z.cedolinieventi.Tipo == "C" &&
                                                         !z.autorizzazionecigdettaglio.Any(d => d.autorizzazionicig.NumeroAutorizzazione != null && d.autorizzazionicig.NumeroAutorizzazione != ""));
            }
        }

        /// <summary>
        /// Adds to the company's returns of the month the revaluation of the severance quotas paid
        /// into the INPS treasury fund from 2013 to 2016: for each employee, each year's fund (the
        /// quotas of the earlier years and their revaluation net of the 17% substitute tax) is
        /// revalued with the December coefficient of that year.
        /// </summary>
        internal void CorreggiErroreTesoreria(int idazienda, int mese)
        {
            // annocorrente fixes which year's rows receive the result. Only rows of that year and
            // the given month are updated.
            const int annodal = 2013, annoal = 2016, annocorrente = 2018;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // These are the Ids of all the company's body positions, used to limit both
                // queries to this company. ToList runs the query now, so Contains in the next
                // query is translated against a plain list.
                var enti = db.aziendeenti.Where(z => z.IdAziende == idazienda).Select(z => z.Id).ToList();
                // Only rows with a treasury quota in the year range are fetched, and only the
                // three fields the loop uses.
                var quote = db.uniemensdipendenti.Where(z => enti.Contains(z.IdAziendeEnti) && z.Anno >= annodal && z.Anno <= annoal && z.TFRQuotaTesoreria != null)
                    .Select(z => new { z.CodiceFiscale, z.Anno, z.TFRQuotaTesoreria }).ToList();
                foreach (var dipendente in quote.GroupBy(z => z.CodiceFiscale))
                {
                    decimal fondo = 0, rivalutazione = 0;
                    // Each year first revalues the fund built so far, then adds that year's
                    // quotas, so a year's quotas start earning only in the following year.
                    // Example: quotas of 1000 in the first year only and a coefficient of 1.02 in
                    // the second. The first year gives revaluation 0 and fund 1000. The second
                    // gives revaluation 20.00, tax 3.40 and fund 1016.60.
                    for (int anno = annodal; anno <= annoal; anno++)
                    {
                        // This is the December coefficient of the year being processed, taken from
                        // the library's variable data for that year.
                        decimal coefficiente = new LibreriaPaghe.DatiVariabili(anno, 12).CoefficientiRivalutazione[12];
                        decimal rivalutazioneanno = Math.Round(fondo * (coefficiente - 1), 2);
                        rivalutazione += rivalutazioneanno;
                        // The 17% substitute tax is taken off the revaluation before it joins the
                        // fund, while rivalutazione keeps the gross amount that is written out.
                        fondo += rivalutazioneanno - Math.Round(rivalutazioneanno * 0.17m, 2);
                        fondo += dipendente.Where(z => z.Anno == anno).Sum(z => z.TFRQuotaTesoreria.Value);
                    }
                    // Employees with nothing to add are skipped, and so are employees with no row
                    // in the target year and month.
                    if (rivalutazione == 0) continue;
                    var riga = db.uniemensdipendenti.FirstOrDefault(z => enti.Contains(z.IdAziendeEnti) && z.CodiceFiscale == dipendente.Key && z.Anno == annocorrente && z.Mese == mese);
                    if (riga == null) continue;
                    // The amount is added to any revaluation already on the row rather than
                    // replacing it.
                    riga.TFRRivalutazione = FunzioniNumeriche.AggiungiValore(riga.TFRRivalutazione, rivalutazione);
                }
                // Changes to all the rows fetched in the loop are saved once, after every employee
                // has been processed.
                GestioneDB.Salvadati(db);
            }
        }
    }
}
