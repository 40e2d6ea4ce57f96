using System;
using System.Linq;

namespace CalcoloCedolini.DataAccess
{
  public partial class CalcoloCedoliniProvider
  {

    /// <summary>
    /// Returns the other payslips of the employee's employment relationship for the given year up
    /// to and including the given month, excluding the payslip idcedolino.
    /// </summary>
    public System.Collections.ObjectModel.ObservableCollection<Model.Cedolini> CaricaStoricoCedolini(int anno, int mese, Model.Dipendenti dipendentecorrente, int idcedolino)
    {
      System.Collections.ObjectModel.ObservableCollection<Model.Cedolini> risultato = new System.Collections.ObjectModel.ObservableCollection<Model.Cedolini>();
      using (Libreria.DataContext.LibreriaDBContext ctx = new Libreria.DataContext.LibreriaDBContext())
      {
        //Seleziono gli estremi dei rapporti di lavoro di questa persona
        var datiRapporto = ctx.cedolini
          .Join(
            ctx.rapportilavorovarianti,
            cedolini => cedolini.IdRapportoLavoroVarianti,
            rapportilavorovarianti => rapportilavorovarianti.Id,
            (cedolini, rapportilavorovarianti) => new { cedolini, rapportilavorovarianti })
          .Where(h => h.rapportilavorovarianti.IdRapportoLavoro == dipendentecorrente.RapportoLavoro.Id && h.cedolini.Id != idcedolino)
          .Select(x => new
          {
            x.cedolini,
            x.cedolini.cedolinitipi.MeseCompetenza,
            x.cedolini.rapportilavorovarianti.IdRapportoLavoro,
            MeseFiscale = (int)x.cedolini.cedolinitipi.MeseFiscale,
            x.cedolini.cedolinipiede,
            x.cedolini.cedolinienti,
            x.cedolini.cedolinitfr,
            x.rapportilavorovarianti.aziendeattivita.TipoPaghe,
            Imponibile2 = x.cedolini.cedolinicorpo.Where(x => x.IdVoce != null && x.vocipaga.CodiceDm == "L024").Sum(x => x.DatoBase),
            Imponibile3 = x.cedolini.cedolinicorpo.Where(x => x.IdVoce != null && x.vocipaga.CodiceDm == "L098").Sum(x => x.DatoBase),
            ValoreTredicesimaMese = x.cedolini.cedolinicorpo.Where(x => x.IdVoce != null && (x.vocipaga.TipoMoltiplicatore == 7 || x.vocipaga.TipoMoltiplicatore == 8 || x.vocipaga.swEsclusioneEsoneroL2342021 == true)).Sum(x => x.Prodotto),
          }).ToList();

        foreach (var c in datiRapporto)
        {
          // MeseCompetenza packs year and month as year*100+month; for 202403 this gives year
          // 2024, and the modulo below gives month 3.
          int annoCompetenza = (int)Math.Truncate((decimal)c.MeseCompetenza / 100);
          int meseCompetenza = c.MeseCompetenza % 100;
          // Year and month are filtered here in memory, after the query, so every other payslip of
          // the employment relationship is loaded first, including other years and later months of
          // this year.
          if (annoCompetenza != anno || meseCompetenza > mese)
            continue;

          Model.Cedolini cedolino = new Model.Cedolini();
          Libreria.GestioneDB.CopiaProprieta(c.cedolini, cedolino);
          cedolino.IdRapportoLavoro = c.IdRapportoLavoro;
          cedolino.MeseCompetenza = c.MeseCompetenza;
          cedolino.MeseFiscale = c.MeseFiscale;
          cedolino.Piede = new Model.Cedolinipiede();

          //A seconda del tipo di calcolo considero questa quota o meno.....
          cedolino.swCollaboratore = (c.TipoPaghe == "P");

          //Dati Piede
          if (c.cedolinipiede.Count > 0)
            Libreria.GestioneDB.CopiaProprieta(c.cedolinipiede.First(), cedolino.Piede);
          // This total is set even when there is no footer row, so Piede is never null and always
          // carries the thirteenth-month value.
          cedolino.Piede.ValoreTredicesimaMese = Libreria.FunzioniNumeriche.ToDecimal(c.ValoreTredicesimaMese);

          //Carico i dati del TFR
          if (c.cedolinitfr.Count > 0)
          {
            // DatiTfr is created only when severance data exists, so callers must expect it to be
            // null otherwise.
            cedolino.DatiTfr = new Model.Cedolinitfr();
            Libreria.GestioneDB.CopiaProprieta(c.cedolinitfr.First(), cedolino.DatiTfr);
          }

          //Carico i dati degli enti
          cedolino.Enti = new System.Collections.ObjectModel.ObservableCollection<Model.Cedolinienti>();
          foreach (Libreria.Model.cedolinienti ent in c.cedolinienti)
          {
            Model.Cedolinienti e = new Model.Cedolinienti();
            Libreria.GestioneDB.CopiaProprieta(ent, e);
            cedolino.Enti.Add(e);
          }

          cedolino.Imponibile2 = Libreria.FunzioniNumeriche.ToDecimal(c.Imponibile2);

          cedolino.Imponibile3 = Libreria.FunzioniNumeriche.ToDecimal(c.Imponibile3);

          risultato.Add(cedolino);
        }
      }

      return risultato;
    }

    internal Model.Contributidomestici CaricaContributiDomestici(int anno)
    {
      Model.Contributidomestici risultato = new Model.Contributidomestici();

      using (Libreria.DataContext.LibreriaFilesContext ctx = new Libreria.DataContext.LibreriaFilesContext())
      {
        // Takes the latest rate row with a year not after the requested one, so a year without bridator
        // own rates falls back to the last earlier year.
        Libreria.Model.contributidomestici domestici = ctx.contributidomestici.Where(x => x.Anno <= anno).OrderByDescending(o => o.Anno).FirstOrDefault();
        // With no matching row the result keeps bridator default values and null is never returned.
        if (domestici != null)
          Libreria.GestioneDB.CopiaProprieta(domestici, risultato);
      }
      return risultato;
    }
  }
}
