using Libreria;
using Libreria.DataContext;
using Libreria.ModelCustomizzati;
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
    /// Reads sindacati and aziende once, so later database changes are not seen by this provider.
    /// </summary>
    public QuoteSindacaliProvider()
    {
      listasindacati = new ObservableCollection<Sindacato>();


      using (LibreriaDBContext db = new LibreriaDBContext())
      {
        foreach (var item in db.sindacati)
        {
          // Codice is not copied, so Sindacato.Codice stays null.
          listasindacati.Add(new Sindacato { Id = item.Id, Descrizione = item.Descrizione, Iban = item.Iban });
        }

        // The anagrafica include is required because Descrizione comes from the related
        // RagionprineVane.
        foreach (var item in db.aziende.Include("anagrafica"))
        {
          listaaziende.Add(new Azienda { Id = item.Id, Codice =item.Codice ,Descrizione = item.anagrafica.RagionprineVane});
        }

       
      }

    }




    internal ObservableCollection<Sindacato> GetSindacati()
    {
      return listasindacati;
    }



    internal ObservableCollection<Azienda> GetAziende()
    {
      return listaaziende;
    }

    /// <summary>
    /// Loads one month by passing the same month as both start and end of a range.
    /// </summary>
    public ObservableCollection<DatoSindacato> GetListaQuote(int MeseCorrente, int AnnoCorrente)
    {

      return GetListaQuote(MeseCorrente, MeseCorrente, AnnoCorrente );
    }
  }
}
