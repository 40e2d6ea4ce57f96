/*
 * Reads the activities of one company from aziendeattivita and returns them as Tabelle rows, with
 * the code turned into a string, as an observable list.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using RapportiLavoro.Model;
using System.Collections.ObjectModel;
using System.Linq;

namespace RapportiLavoro.DataAccess
{
  public partial class RapportiLavoroProvider
  {

    #region metodi get

    internal ObservableCollection<Tabelle> CaricaAttivitaCedenti(int? idaziendacedente)
    {
      using (LibreriaDBContext obj = new LibreriaDBContext())
      {
        ObservableCollection<Tabelle> attivitacedenti = new ObservableCollection<Tabelle>();
        // The query runs only when the loop below enumerates it, which happens inside the using
        // block while the context is still open.
        var attcedente = from dati in obj.aziendeattivita where dati.IdAziende == idaziendacedente select new { dati.Codice, dati.Descrizione, dati.Id };

        foreach (var cedente in attcedente)
          attivitacedenti.Add(new Tabelle() { Codice = cedente.Codice.ToString(), Descrizione = cedente.Descrizione, Id = cedente.Id });

        return attivitacedenti;
      }
    }
    #endregion

  }
}
