/*
 * Reads hotel data through an ObviTixContext and turns it into observable lists for the comparison
 * screen's pickers and into monthly rows for the five-year report. Each Carica* loader opens its
 * own context and, on any exception, returns null instead of rethrowing, sometimes after showing a
 * message box. CaricaDati and CaricaPresenze build twelve rows, query five consecutive years for
 * each month through GetValore or GetValorePresenze, and express the newest year as a percentage
 * of the older ones. GetValore chooses its query from the department's Id, TipoProduzione and
 * ColonnaPayTV, then narrows it by sub-departments, goods category and food flag.
 */
using ConfrontoReparti.Model;
using LibreriaHotel;
using LibreriaHotel.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace ConfrontoReparti.DataAccess
{
    /// <summary>
    /// Holds no fields; every method creates the context it queries.
    /// </summary>
    public class ConfrontoRepartiProvider
    {
        public ObservableCollection<Strutturericettive> CaricaStrutture()
        {
            try
            {
                ObviTixContext ctx = new ObviTixContext();

                // A structure is listed when its IdAzienda is positive and, unless exactly one
                // Rivenditori row exists, below 4; with a single Rivenditori row every positive
                // IdAzienda passes.
                return new ObservableCollection<Strutturericettive>(ctx.Strutturericettive.Where(s => (ctx.Rivenditori.Count() == 1 || s.IdAzienda < 4) && s.IdAzienda > 0).ToList());
            }
            catch (Exception)
            {
                return null;
            }
        }

        public ObservableCollection<Reparti> CaricaReparti()
        {
            try
            {
                ObviTixContext ctx = new ObviTixContext();

                // Only departments with a nonzero TipoProduzione are offered, and their Depositi
                // are loaded with them.
                ObservableCollection<Reparti> retVal = new ObservableCollection<Reparti>(ctx.Reparti.Include(r => r.Depositi).Where(r => r.TipoProduzione != 0).ToList());
                // The blank entry with Id 0 goes first here; the view model later inserts two
                // sentinel departments ahead of it, so the final order is 99990, 99991, blank,
                // then the database rows.
                retVal.Insert(0, new Reparti() { Id = 0 });
                return retVal;
            }
            catch (Exception)
            {
                return null;
            }
        }

        public ObservableCollection<Canali> CaricaCanali()
        {
            try
            {
                ObviTixContext ctx = new ObviTixContext();

                // Channels of type "D" are left out, and the rest are copied into the screen's own
                // Canali model rather than returned as entities.
                List<Canali> listaCanali = ctx.CanaliVendita.Where(c => c.Tipo != "D")
                    .Select(c => new ConfrontoReparti.Model.Canali() { Id = c.Id, Descrizione = c.Descrizione, Tipo = c.Tipo }).ToList();
                return new ObservableCollection<Canali>(listaCanali);
            }
            catch (Exception ex)
            {
                // The message appears only when the exception's exact type is
                // KeyNotFoundException; subclasses and every other error return null without a
                // message.
                if (ex.GetType() == typeof(System.Collections.Generic.KeyNotFoundException))
                    MessageBox.Show("Vendita Sale non trovata");
                return null;
            }
        }

        /// <summary>
        /// Loads only top-level goods categories (IdParent null) and puts "TUTTI" with Id 0 first.
        /// Bridator swFood stays null, which the queries read as no category and no food/non-food
        /// filter.
        /// </summary>
        public ObservableCollection<Gruppimerce> CaricaGruppimerce()
        {
            try
            {
                ObviTixContext ctx = new ObviTixContext();

                List<Gruppimerce> listaGruppimerce = ctx.Gruppimerce.Where(c => c.IdParent == null)
                    .Select(c => new ConfrontoReparti.Model.Gruppimerce() { Id = c.Id, Descrizione = c.Descrizione }).ToList();
                ConfrontoReparti.Model.Gruppimerce gmTutti = new ConfrontoReparti.Model.Gruppimerce() { Id = 0, Descrizione = "TUTTI" };
                listaGruppimerce.Insert(0, gmTutti);
                return new ObservableCollection<Gruppimerce>(listaGruppimerce);
            }
            catch (Exception)
            {
                return null;
            }
        }

        public ObservableCollection<Arrangiamenti> CaricaArrangiamenti(int idAzienda)
        {
            try
            {
                ObviTixContext ctx = new ObviTixContext();

                // Only arrangements of the given company are loaded; the view model turns them
                // into sub-department choices for meal departments.
                List<Arrangiamenti> listaArrangiamenti = ctx.Arrangiamentipasto.Where(c => c.IdAzienda == idAzienda)
                    .Select(c => new ConfrontoReparti.Model.Arrangiamenti() { Id = c.Id, Codice = c.Codice, Descrizione = c.Descrizione }).ToList();
                return new ObservableCollection<Arrangiamenti>(listaArrangiamenti);
            }
            catch (Exception ex)
            {
                // As in CaricaCanali, only this exact exception type shows a message; any other
                // error returns null silently.
                if (ex.GetType() == typeof(Microsoft.EntityFrameworkCore.DbUpdateException))
                    MessageBox.Show("Si è verificato un errore durante il caricamento degli arrangiamenti");
                return null;
            }
        }

        /// <summary>
        /// Returns twelve rows, one per month number 1 to 12, each holding the totals for anno and
        /// the four years before it; any error inside returns null, so callers must expect null.
        /// </summary>
        public ObservableCollection<StampaDettaglio> CaricaDati(int idAzienda, int anno, Model.Reparti repartoFiltro, ObservableSottorepartiList listaSottoreparti, Gruppimerce gmFiltro)
        {
            try
            {
                ObservableCollection<StampaDettaglio> retVal = new ObservableCollection<StampaDettaglio>();

                List<string> nomiMesi = new List<string>() { "Ott", "Nov", "Dic", "Gen", "Feb", "Mar", "Apr", "Mag", "Giu", "Lug", "Ago", "Set" };
                ObviTixContext ctx = new ObviTixContext();

                StampaDettaglio sd = new StampaDettaglio();
                for (int i = 1; i <= 12; i++)
                {
                    sd = new StampaDettaglio();
                    sd.Mese = i;
                    sd.DescrizioneMese = nomiMesi[i - 1];

                    // GetValore returns a whole-number string, which is parsed back to int here;
                    // Percentuale1 is 100 whenever the current year has a value, as it is the base
                    // of the comparison.
                    sd.Valore1 = int.Parse(GetValore(ctx, idAzienda, anno, i, repartoFiltro, listaSottoreparti, gmFiltro));
                    if (sd.Valore1 == 0) sd.Percentuale1 = 0; else sd.Percentuale1 = 100m;

                    sd.Valore2 = int.Parse(GetValore(ctx, idAzienda, anno - 1, i, repartoFiltro, listaSottoreparti, gmFiltro));
                    // Older years show the current year as a percentage of them, rounded to two
                    // decimals, and a zero older year gives 0 instead of a division by zero; for
                    // example Valore1 150 and Valore2 120 give 150 * 100 / 120 = 125.00.
                    if (sd.Valore2 == 0) sd.Percentuale2 = 0; else sd.Percentuale2 = Math.Round(sd.Valore1.Value * 100m / sd.Valore2.Value, 2);

                    sd.Valore3 = int.Parse(GetValore(ctx, idAzienda, anno - 2, i, repartoFiltro, listaSottoreparti, gmFiltro));
                    if (sd.Valore3 == 0) sd.Percentuale3 = 0; else sd.Percentuale3 = Math.Round(sd.Valore1.Value * 100m / sd.Valore3.Value, 2);

                    sd.Valore4 = int.Parse(GetValore(ctx, idAzienda, anno - 3, i, repartoFiltro, listaSottoreparti, gmFiltro));
                    if (sd.Valore4 == 0) sd.Percentuale4 = 0; else sd.Percentuale4 = Math.Round(sd.Valore1.Value * 100m / sd.Valore4.Value, 2);

                    // The oldest year gets no percentage, only bridator value.
                    sd.Valore5 = int.Parse(GetValore(ctx, idAzienda, anno - 4, i, repartoFiltro, listaSottoreparti, gmFiltro));

                    retVal.Add(sd);
                }

                return retVal;
            }
            catch (Exception ex)
            {
                return null;
            }
        }

        /// <summary>
        /// Builds one LINQ query for the department's kind and returns its monthly sum formatted
        /// with no decimals; every branch filters by year, month and IdAzienda equal to idAzienda.
        /// </summary>
        private string GetValore(ObviTixContext ctx, int idAzienda, int anno, int mese, Model.Reparti repartoFiltro, ObservableSottorepartiList listaSottoreparti, Gruppimerce gmFiltro)
        {
            decimal valoreRetVal = 0;

            IQueryable<Serviziincamera> query = null;

            // Sentinel 99990 sums every service of the month with IdDetrazione 0, ignoring
            // sub-departments and category id and applying only the food flag, and returns before
            // any of the filters below.
            if (repartoFiltro.Id == 99990)
            {
                var qq = from svc in ctx.Serviziincamera
                         where svc.DataConsumazione.Year == anno && svc.DataConsumazione.Month == mese && svc.IdAzienda == idAzienda
                         join art in ctx.Articoli.Where(a => !gmFiltro.swFood.HasValue || a.GruppoMerce.SwFood == gmFiltro.swFood.Value) on svc.IdArticolo equals art.Id
                         where svc.IdDetrazione == 0
                         select new { svc.Quantita };

                return qq.Sum(s => s.Quantita).ToString("0");
            }

            // TipoProduzione 1 counts meal covers (Pax) from Pasti instead of room services.
            if (repartoFiltro.TipoProduzione == 1)
            {
                // Takes the Id of every entry in the list, selected or not.
                List<int> listaSottoreparti1 = listaSottoreparti.Select(s => s.Id).ToList();
                var q1 = from p in ctx.Pasti
                         where ((DateTime)p.DataRecord).Year == anno && ((DateTime)p.DataRecord).Month == mese && p.IdAzienda == idAzienda
                         select new { p.DataRecord, p.SwExtra, p.Pax, p.IdArrangiamentoOspiti };

                // Sentinel 99991 keeps all meals of the month; any other meal department keeps
                // only non-extra meals whose guest arrangement Id is in the list.
                if (repartoFiltro.Id != 99991)
                    q1 = q1.Where(p => p.SwExtra == 0 && listaSottoreparti1.Contains((int)p.IdArrangiamentoOspiti));

                valoreRetVal = q1.Sum(p => p.Pax);
            }
            else
            {
                // ColonnaPayTV 0 ties services to the department by deposit: with no Deposito set
                // the service deposit must equal the department's own Id, otherwise its Deposito;
                // in the where that follows, && binds tighter than ||, so IdDetrazione == 0 is
                // required only together with SwQtaPersone false.
                if (repartoFiltro.ColonnaPayTV == 0)
                {
                    // Reparti diversi
                    var q3 = from svc in ctx.Serviziincamera
                             where svc.DataConsumazione.Year == anno && svc.DataConsumazione.Month == mese && svc.IdAzienda == idAzienda
                             join dep in ctx.Depositi on svc.Deposito equals dep.Id into deps
                             from dep1 in deps.DefaultIfEmpty()
                             where (repartoFiltro.Deposito == null && svc.Deposito == repartoFiltro.Id) || (repartoFiltro.Deposito != null && svc.Deposito == repartoFiltro.Deposito)
                             where svc.ColonnaPayTv == null || svc.ArticoliCtv.SwQtaPersone == false
                             && svc.IdDetrazione == 0
                             join art in ctx.Articoli on svc.IdArticolo equals art.Id into arts
                             from art1 in arts.DefaultIfEmpty()
                             where (art1.IdGruppomerce == gmFiltro.Id || (gmFiltro.Id == 0 && (!gmFiltro.swFood.HasValue || art1.GruppoMerce.SwFood == gmFiltro.swFood.Value)))
                             select svc;

                    // Sezionale is applied only when no specific category is chosen, and a null
                    // Sezionale on the department lets every section through.
                    if (gmFiltro.Id == 0)
                        query = q3.Where(q => repartoFiltro.Sezionale == null || q.Sezionale == repartoFiltro.Sezionale);
                    else
                        query = q3;
                }
                else
                {
                    // Maggiorazioni
                    if (repartoFiltro.ColonnaPayTV == 3)
                    {
                        // ColonnaPayTV 3 takes only services with a negative Sconto.
                        var q3 = from svc in ctx.Serviziincamera
                                 where svc.DataConsumazione.Year == anno && svc.DataConsumazione.Month == mese && svc.IdAzienda == idAzienda &&
                                 svc.IdDetrazione == 0 && svc.Sconto < 0
                                 select svc;
                        if (repartoFiltro.Sezionale != null)
                            query = q3.Where(q => q.Sezionale == repartoFiltro.Sezionale);
                        else
                            query = q3;
                    }
                    // Ristorante
                    if (repartoFiltro.ColonnaPayTV == 1)
                    {
                        // ColonnaPayTV 1 and 2 take per-person articles (SwQtaPersone true) split
                        // by deposit number: 1 takes deposits up to 2, 2 takes 3 to 4 and 7
                        // upward, so deposits 5 and 6 fall in neither.
                        var q3 = ctx.Serviziincamera.Where(s => s.DataConsumazione.Year == anno && s.DataConsumazione.Month == mese && s.IdAzienda == idAzienda && s.ArticoliCtv.SwQtaPersone == true &&
                            s.IdDetrazione == 0 && s.Deposito <= 2);

                        // With category 0 any article with a positive IdGruppomerce passes,
                        // subject to the food flag; otherwise only articles of the chosen group
                        // pass.
                        if (gmFiltro.Id == 0)
                            query = q3.Where(q => q.Articoli.IdGruppomerce > 0 && (!gmFiltro.swFood.HasValue || q.Articoli.GruppoMerce.SwFood == gmFiltro.swFood.Value));
                        else
                            query = q3.Where(q => q.Articoli.GruppoMerce.Id == gmFiltro.Id);
                    }
                    // Bar
                    if (repartoFiltro.ColonnaPayTV == 2)
                    {
                        var q3 = ctx.Serviziincamera.Where(s => s.DataConsumazione.Year == anno && s.DataConsumazione.Month == mese && s.IdAzienda == idAzienda && s.ArticoliCtv.SwQtaPersone == true &&
                            s.IdDetrazione == 0 && ((s.Deposito >= 3 && s.Deposito <= 4) || s.Deposito >= 7));

                        if (gmFiltro.Id == 0)
                            query = q3.Where(q => q.Articoli.IdGruppomerce > 0 && (!gmFiltro.swFood.HasValue || q.Articoli.GruppoMerce.SwFood == gmFiltro.swFood.Value));
                        else
                            query = q3.Where(q => q.Articoli.GruppoMerce.Id == gmFiltro.Id);
                    }
                }

                // A second category test runs on ArticoliCtv.Gruppimerce on top of the Articoli
                // tests above; if ColonnaPayTV matched none of 0 to 3, query is still null here,
                // this call throws, and CaricaDati's catch returns null.
                if (repartoFiltro.Id != 99991)
                    query = query.Where(q => q.ArticoliCtv.IdGruppomerce == gmFiltro.Id || (gmFiltro.Id == 0 && (!gmFiltro.swFood.HasValue || q.ArticoliCtv.Gruppimerce.SwFood == gmFiltro.swFood.Value)));

                valoreRetVal = query.Sum(q => q.Quantita);
            }

            return valoreRetVal.ToString("0");
        }

        /// <summary>
        /// Same twelve-row, five-year layout and percentage rules as CaricaDati, but every value is
        /// a guest count from GetValorePresenze.
        /// </summary>
        internal ObservableCollection<StampaDettaglio> CaricaPresenze(int idAzienda, int anno)
        {
            try
            {
                ObservableCollection<StampaDettaglio> retVal = new ObservableCollection<StampaDettaglio>();

                List<string> nomiMesi = new List<string>() { "Ott", "Nov", "Dic", "Gen", "Feb", "Mar", "Apr", "Mag", "Giu", "Lug", "Ago", "Set" };
                ObviTixContext ctx = new ObviTixContext();

                StampaDettaglio sd = new StampaDettaglio();
                for (int i = 1; i <= 12; i++)
                {
                    sd = new StampaDettaglio();
                    sd.Mese = i;
                    sd.DescrizioneMese = nomiMesi[i - 1];

                    sd.Valore1 = GetValorePresenze(ctx, idAzienda, anno, i);
                    if (sd.Valore1 == 0) sd.Percentuale1 = 0; else sd.Percentuale1 = 100m;

                    sd.Valore2 = GetValorePresenze(ctx, idAzienda, anno - 1, i);
                    if (sd.Valore2 == 0) sd.Percentuale2 = 0; else sd.Percentuale2 = Math.Round(sd.Valore1.Value * 100m / sd.Valore2.Value, 2);

                    sd.Valore3 = GetValorePresenze(ctx, idAzienda, anno - 2, i);
                    if (sd.Valore3 == 0) sd.Percentuale3 = 0; else sd.Percentuale3 = Math.Round(sd.Valore1.Value * 100m / sd.Valore3.Value, 2);

                    sd.Valore4 = GetValorePresenze(ctx, idAzienda, anno - 3, i);
                    if (sd.Valore4 == 0) sd.Percentuale4 = 0; else sd.Percentuale4 = Math.Round(sd.Valore1.Value * 100m / sd.Valore4.Value, 2);

                    sd.Valore5 = GetValorePresenze(ctx, idAzienda, anno - 4, i);

                    retVal.Add(sd);
                }

                return retVal;
            }
            catch (Exception ex)
            {
                return null;
            }
        }

        /// <summary>
        /// Sums Ospiti over the month's Statoutente rows, skipping those with Stato "TM"; a null
        /// sum becomes 0.
        /// </summary>
        private decimal GetValorePresenze(ObviTixContext ctx, int idAzienda, int anno, int mese)
        {
            var query = ctx.Statoutente.Where(s => s.DataConsumazione.Year == anno && s.DataConsumazione.Month == mese && s.IdAzienda == idAzienda && s.Stato != "TM");
            return query.Sum(s => s.Ospiti) ?? 0;
        }
    }
}
