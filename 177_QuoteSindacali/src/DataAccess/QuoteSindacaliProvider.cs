/*
 * Reads union-dues data through LibreriaDBContext. The constructor loads all unions and companies
 * once. Later calls return those same list instances. Every public GetListaQuote overload goes to
 * one private query. That query picks payslips that have a union by competence month and can
 * narrow them by company and union. Quote then folds each payslip's union deductions into one row
 * per employee, company, union and month.
 */
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using QuoteSindacali.Model;
using System.Collections.ObjectModel;

namespace QuoteSindacali.DataAccess
{
  public partial class QuoteSindacaliProvider
  {
    ObservableCollection<Azienda> listaaziende = new ObservableCollection<Azienda>();
    ObservableCollection<Sindacato> listasindacati = new ObservableCollection<Sindacato>();



    /// <summary>
    /// Each query runs in its own context, so the lists hold new model objects built from the rows,
    /// not tracked entities.
    /// </summary>
    public QuoteSindacaliProvider()
    {
      listasindacati = new ObservableCollection<Sindacato>();


      using (LibreriaDBContext db = new LibreriaDBContext())
      {
        foreach (var item in db.sindacati)
        {
          listasindacati.Add(new Sindacato { Id = item.Id, Descrizione = item.Descrizione, Iban = item.Iban });
        }

        // The anagrafica include is required because Descrizione comes from the related
        // RagionprineVane.
        foreach (var item in db.aziende.Include("anagrafica"))
        {
          listaaziende.Add(new Azienda { Id = item.Id, Codice =item.Codice ,Descrizione = item.anagrafica.RagionprineVane, CodiceFiscale = item.anagrafica.CodiceFiscale});
        }

       
      }

    }




    /// <summary>
    /// Returns the cached list itself, and Quote resolves unions from the same list.
    /// </summary>
    internal ObservableCollection<Sindacato> GetSindacati()
    {
      return listasindacati;
    }



    internal ObservableCollection<Azienda> GetAziende()
    {
      return listaaziende;
    }

    public ObservableCollection<DatoSindacato> GetListaQuote(int MeseCorrente, int AnnoCorrente)
    {

      return GetListaQuote(MeseCorrente, MeseCorrente, AnnoCorrente );
    }

    /// <summary>
    /// The union dues of the payslips of the months mesedal to mesea of the year.
    /// </summary>
    public ObservableCollection<DatoSindacato> GetListaQuote(int mesedal, int mesea, int anno)
    {
      return GetListaQuote(mesedal, mesea, anno, null, null);
    }

    /// <summary>
    /// The month's dues of one azienda, of one sindacato only when sindacato is given.
    /// </summary>
    public ObservableCollection<DatoSindacato> GetListaQuote(int mese, int anno, Azienda azienda, Sindacato sindacato)
    {
      return GetListaQuote(mese, mese, anno, azienda, sindacato);
    }

    /// <summary>
    /// Months are packed as year times 100 plus month to match MeseCompetenza, so for year 2000,
    /// months 1 to 3 give 200001 to 200003. Both ends use the same anno, so a range never crosses a
    /// year.
    /// </summary>
    private ObservableCollection<DatoSindacato> GetListaQuote(int mesedal, int mesea, int anno, Azienda azienda, Sindacato sindacato)
    {
      int dal = anno * 100 + mesedal;
      int al = anno * 100 + mesea;
      using (LibreriaDBContext db = new LibreriaDBContext())
      {
        // IdSindacato 0 marks a payslip with no union and is filtered out. The includes load the
        // navigations that Quote reads.
        var cedolini = db.cedolini
          .Include("cedolinitipi").Include("cedolinipiede")
          .Include("rapportilavorovarianti.aziendeattivita").Include("rapportilavorovarianti.rapportilavoro.anagrafica")
          .Where(x => x.IdSindacato != 0 && x.cedolinitipi.MeseCompetenza >= dal && x.cedolinitipi.MeseCompetenza <= al);
        if (azienda != null)
          cedolini = cedolini.Where(x => x.rapportilavorovarianti.rapportilavoro.IdAzienda == azienda.Id);
        if (sindacato != null)
          cedolini = cedolini.Where(x => x.IdSindacato == sindacato.Id);
        // ToList runs the query before the using block disposes the context.
        return Quote(cedolini.ToList(), listasindacati);
      }
    }

    /// <summary>
    /// One row for each employee, month and sindacato, with the union deductions of its payslips
    /// summed; payslips with no deduction give no row.
    /// </summary>
    internal static ObservableCollection<DatoSindacato> Quote(IEnumerable<Libreria.Model.cedolini> cedolini, IEnumerable<Sindacato> sindacati)
    {
      ObservableCollection<DatoSindacato> lista = new ObservableCollection<DatoSindacato>();
      foreach (var cedolino in cedolini)
      {
        // The sum starts at null, so a payslip with no footer rows keeps null and IsNullOrZero
        // skips it.
        decimal? quota = null;
        foreach (var piede in cedolino.cedolinipiede)
          quota = FunzioniNumeriche.AggiungiValore(quota, piede.RitenuteSindacali);
        if (FunzioniNumeriche.IsNullOrZero(quota))
          continue;

        var rapporto = cedolino.rapportilavorovarianti.rapportilavoro;
        // MeseCompetenza 200003 gives Mese 3 here and Anno 2000 below.
        int mese = cedolino.cedolinitipi.MeseCompetenza % 100;
        // The key is union id, tax code, company and month. The year is left out, which holds for
        // GetListaQuote lists because their range lies in one year.
        DatoSindacato dato = lista.FirstOrDefault(x => x.Sindacato?.Id == cedolino.IdSindacato && x.CodiceFiscale == rapporto.anagrafica.CodiceFiscale
          && x.IdAzienda == rapporto.IdAzienda && x.Mese == mese);
        if (dato == null)
        {
          // Sindacato stays null when no cached union has the payslip's id. Attivita is null when
          // the variant has no activity.
          dato = new DatoSindacato
          {
            IdAzienda = rapporto.IdAzienda,
            Attivita = cedolino.rapportilavorovarianti.aziendeattivita?.Descrizione,
            Sindacato = sindacati.FirstOrDefault(x => x.Id == cedolino.IdSindacato),
            Dipendente = rapporto.anagrafica.RagionprineVane,
            CodiceFiscale = rapporto.anagrafica.CodiceFiscale,
            Mese = mese,
            Anno = cedolino.cedolinitipi.MeseCompetenza / 100
          };
          lista.Add(dato);
        }
        // Adds this payslip's total to the row, so two payslips with the same key give one summed
        // row.
        dato.QuotaDipendente = FunzioniNumeriche.AggiungiValore(dato.QuotaDipendente, quota);
      }
      return lista;
    }
  }
}
