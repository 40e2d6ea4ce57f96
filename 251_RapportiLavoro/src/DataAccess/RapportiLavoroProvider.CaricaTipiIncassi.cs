/*
 * Copies the id and description of every tipiincassi row into a new TipiIncasi object and returns
 * them as an observable list that is fully filled before the context is disposed.
 */
using Libreria.DataContext;
using Libreria.Model;
using RapportiLavoro.Model;
using System.Collections.ObjectModel;

namespace RapportiLavoro.DataAccess
{
  public partial class RapportiLavoroProvider
  {

    #region CaricaTipiIncassi

    public ObservableCollection<TipiIncasi> GetTipiIncassi()
    {
      ObservableCollection<TipiIncasi> listatipiincassi = new ObservableCollection<TipiIncasi>();


      using (LibreriaDBContext obj = new LibreriaDBContext())
      {


        foreach (tipiincassi attivita in obj.tipiincassi)
        {
          listatipiincassi.Add(new TipiIncasi { Id = attivita.Id, Descrizione = attivita.Descrizione });
        }


      }

      return listatipiincassi;


    }

    #endregion

  }
}
