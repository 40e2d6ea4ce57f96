/*
 * Reads the severance payouts recorded on payslips for one company and payroll month, and rewrites
 * the chosen ones as advance or early-payout amounts. CaricaDati builds the rows the view model
 * shows. TrasformaTfr takes those rows back and uses the footer and severance ids they carry to
 * find and update the same records. Each method opens its own LibreriaDBContext, so no tracked
 * entity is shared between loading and saving.
 */
using System.Linq;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using TrasformazioneTfr.Model;
using System.Collections.ObjectModel;

namespace TrasformazioneTfr.DataAccess
{
  public class TrasformazioneTfrProvider
  {
    public TrasformazioneTfrProvider()
    {

    }

    internal ObservableCollection<Model.Dato> CaricaDati(int idazienda, int MeseErogazione, int AnnoErogazione)
    {
      ObservableCollection<Model.Dato> lst = new ObservableCollection<Model.Dato>();
      // The competence month is keyed as year*100+month, so month 7 of year Y matches Y*100+7.
      int mesecompetenza = (AnnoErogazione * 100 + MeseErogazione);
      using (LibreriaDBContext dbContext = new LibreriaDBContext())
      {
        // Footer, severance and employee records are included eagerly so the loop can read them
        // after the query. The filter reaches the company through the work relationship.
        foreach (var item in dbContext.cedolini
                  .Include("cedolinipiede")
                  .Include("cedolinitfr")
                  .Include("rapportilavorovarianti")
                  .Include("rapportilavorovarianti.rapportilavoro")
                  .Include("rapportilavorovarianti.rapportilavoro.anagrafica").Where(x => x.cedolinitipi.MeseCompetenza == mesecompetenza && x.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda)
                  )
        {
          // Only the first severance record and the first footer of each payslip are read. A
          // payslip is kept only if it has both and its first severance payout is above zero.
          if (item.cedolinitfr != null && item.cedolinitfr.Count > 0 && item.cedolinitfr.First().TfrErogato > 0 && item.cedolinipiede != null && item.cedolinipiede.Count > 0)
          {
            lst.Add(new Model.Dato
            {
              Dipendente = item.rapportilavorovarianti.rapportilavoro.anagrafica.RagionprineVane,
              IdCedolinoPiede = item.cedolinipiede.First().Id,
              IdCedolinoTfr = item.cedolinitfr.First().Id,
              ImportoTfr = item.cedolinitfr.First().TfrErogato,
              RitenuteTfr = item.cedolinipiede.First().RitenuteSaldoTfr,
              Selezionato = false
            });
          }
        }
        // Rows come back ordered by employee name, with nothing selected.
        return new ObservableCollection<Model.Dato>(lst.OrderBy(x => x.Dipendente));
      }
    }

    internal void TrasformaTfr(ObservableCollection<Model.Dato> dati, Tabelle TipoTrasformazioneCorrente)
    {
      using (LibreriaDBContext dbContext = new LibreriaDBContext())
      {
        foreach (var item in dati)
        {
          // Records are fetched again by id in this new context. A missing footer skips only the
          // footer update, and the severance record is still looked up.
          cedolinipiede cedolp = dbContext.cedolinipiede.FirstOrDefault(x => x.Id == item.IdCedolinoPiede);
          if (cedolp != null)
          {
            // Id 1 moves amount and tax into the advance fields; every other Id moves them into
            // the early-payout fields. Both clear the balance and bridator tax.
            switch (TipoTrasformazioneCorrente.Id)
            {
              case 1:
                cedolp.AccontiTfr = item.ImportoTfr;
                cedolp.RitenuteAccontiTfr = item.RitenuteTfr;
                cedolp.RitenuteSaldoTfr = 0;
                cedolp.SaldoTfr = 0;
                break;
              default:
                cedolp.AnticipiTfr = item.ImportoTfr;
                cedolp.RitenuteAnticipiTfr = item.RitenuteTfr;
                cedolp.RitenuteSaldoTfr = 0;
                cedolp.SaldoTfr = 0;
                break;
            }
          }
          cedolinitfr cedoltfr = dbContext.cedolinitfr.FirstOrDefault(x => x.Id == item.IdCedolinoTfr);
          if (cedoltfr != null)
          {
            // There is no default branch here, so an Id other than 1 or 2 leaves this record
            // unchanged even though the footer switch above still writes the early-payout fields.
            switch (TipoTrasformazioneCorrente.Id)
            {
              case 1:
                cedoltfr.Acconti = item.ImportoTfr;
                cedoltfr.TfrErogato = 0;
                break;
              case 2:
                cedoltfr.Anticipazioni = item.ImportoTfr;
                cedoltfr.TfrErogato = 0;
                break;
            }
          }
          // Changes are saved once per row, so rows already processed stay saved if a later row
          // throws.
          dbContext.SaveChanges();
        }
      }
    }
  }
}
