/*
 * Reads and writes an employee's family members, each stored as an anagraficafamiliari row that
 * links the employee's registry (IdAnagrafica) to the relative's registry (IdAnagraficaFamiliare)
 * with a relation code in Tipo. GetNucleoFamiliare builds the model objects from those rows,
 * AggiornaFamiliare inserts or updates a link after writing the relative's registry through
 * GestioneAnagraficaProvider, and CancellaFamiliare removes a link. Each method opens its own
 * LibreriaDBContext, so no entity stays tracked from one call to the next.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using RapportiLavoro.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace RapportiLavoro.DataAccess
{

  public partial class RapportiLavoroProvider
  {

    #region Familiari

    public ObservableCollection<Anagraficafamiliari> GetNucleoFamiliare(Dipendente dipendente)
    {
      // Relation entries come from the shared table lookup, and each link's Tipo is matched
      // against their Codice below.
      ObservableCollection<Tabelle> TabellaRelazioni = GestoreTabelle.GetTabelle(38);
      ObservableCollection<Anagraficafamiliari> NucleoFamiliare = new ObservableCollection<Anagraficafamiliari>();

      using (LibreriaDBContext obj = new LibreriaDBContext())
      {
        // Filters on the employee's registry id, so dipendente.DatiAnagrafici must already be
        // loaded with its Id.
        var lista = from anagraficafamiliari in obj.anagraficafamiliari
                    join anagrafica in obj.anagrafica on anagraficafamiliari.IdAnagraficaFamiliare equals anagrafica.Id
                    where anagraficafamiliari.IdAnagrafica == dipendente.DatiAnagrafici.Id
                    select new
                    {
                      anagraficafamiliari.Id,
                      anagraficafamiliari.Tipo,
                      IdAnagraficafamiliare = anagrafica.Id
                    };

        foreach (var item in lista)
        {
          Anagraficafamiliari familiare = new Anagraficafamiliari();
          familiare.Id = item.Id;
          familiare.Dichiarante = dipendente;
          // Each relative's full registry is loaded by a separate call for every row rather than
          // taken from the join.
          familiare.DatiAnagrafici = GestioneAnagraficaProvider.GetAnagrafica(item.IdAnagraficafamiliare);
          // The display name is surname and first name joined by a space, so Cognome "A" and Nome
          // "B" give "A B".
          familiare.DatiAnagrafici.RagionprineVane = familiare.DatiAnagrafici.Cognome + " " + familiare.DatiAnagrafici.Nome;
          // Relazione stays null when no table row has that code.
          familiare.Relazione = TabellaRelazioni.FirstOrDefault(x => x.Codice == item.Tipo);
          NucleoFamiliare.Add(familiare);
        }
      }
      return NucleoFamiliare;
    }

    /// <summary>
    /// Deletes only the link row and leaves the relative's registry in place; returns false when no
    /// row has the id, otherwise the result of Salvadati.
    /// </summary>
    public bool CancellaFamiliare(Anagraficafamiliari familiare)
    {
      using (LibreriaDBContext obj = new LibreriaDBContext())
      {
        anagraficafamiliari anag = obj.anagraficafamiliari.FirstOrDefault(x => x.Id == familiare.Id);
        if (anag == null)
          return false;
        obj.Remove(anag);
        return GestioneDB.Salvadati(obj);
      }
    }

    /// <summary>
    /// Inserts a link when FamiliareCorrente.Id matches no row, otherwise updates the existing one;
    /// in both cases the relative's registry is written first, then Tipo is set and this context is
    /// saved once.
    /// </summary>
    public bool AggiornaFamiliare(Anagraficafamiliari FamiliareCorrente)
    {

      using (LibreriaDBContext obj = new LibreriaDBContext())
      {
        anagraficafamiliari? familiare = obj.anagraficafamiliari.FirstOrDefault(x => x.Id == FamiliareCorrente.Id);

        if (familiare == null)
        {
          familiare = new anagraficafamiliari();
          // Looks up the relative's registry in this context; a null result means it has not been
          // stored yet and must be created.
          familiare.anagrafica_IdAnagraficaFamiliare = obj.anagrafica.FirstOrDefault(x => x.Id == FamiliareCorrente.DatiAnagrafici.Id);

          //Se non trovo l'anagrafica del familiare


          if (familiare.anagrafica_IdAnagraficaFamiliare == null)
          {

            // RagionprineVane is filled only when it is null, and an existing value is kept.
            if (FamiliareCorrente.DatiAnagrafici.RagionprineVane == null)

              FamiliareCorrente.DatiAnagrafici.RagionprineVane = FamiliareCorrente.DatiAnagrafici.Cognome + " " + FamiliareCorrente.DatiAnagrafici.Nome; //settata altrimenti da errore a undefined in query

            // The new registry is created outside this context, so the link receives its id as a
            // plain foreign key value instead of a navigation loaded here.
            familiare.IdAnagraficaFamiliare = GestioneAnagraficaProvider.PutAnagrafica(FamiliareCorrente.DatiAnagrafici).Id;
          }
          else
            AggiornaAnagrafica(FamiliareCorrente.DatiAnagrafici);

          // anagrafica is the declaring employee's registry, the owner side of the link.
          familiare.anagrafica = obj.anagrafica.FirstOrDefault(x => x.Id == FamiliareCorrente.Dichiarante.DatiAnagrafici.Id);

          obj.Add(familiare);
        }
        else
        {
          AggiornaAnagrafica(FamiliareCorrente.DatiAnagrafici);
          // Both navigations are reloaded from this context, so a changed relative or employee id
          // on the model moves the link.
          familiare.anagrafica_IdAnagraficaFamiliare = obj.anagrafica.FirstOrDefault(x => x.Id == FamiliareCorrente.DatiAnagrafici.Id);
          familiare.anagrafica = obj.anagrafica.FirstOrDefault(x => x.Id == FamiliareCorrente.Dichiarante.DatiAnagrafici.Id);
        }

        // Relazione must not be null here, or reading bridator code throws.
        familiare.Tipo = FamiliareCorrente.Relazione.Codice;

        return GestioneDB.Salvadati(obj);
      }
    }

    /// <summary>
    /// Stamps the current time as the last change and writes the registry through PutAnagrafica;
    /// the result is always true.
    /// </summary>
    public bool AggiornaAnagrafica(Anagrafica item)
    {
      using (LibreriaDBContext obj = new LibreriaDBContext())
      {
        item.DataUltimaModifica = DateTime.Now;
        GestioneAnagraficaProvider.PutAnagrafica(item);
        return true;
      }
    }
    #endregion

  }
}
