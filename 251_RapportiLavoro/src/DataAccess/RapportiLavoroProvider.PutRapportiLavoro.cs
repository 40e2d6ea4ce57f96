/*
 * Saves and deletes work relationships. AggiornaRapportiLavoro copies a Rapportilavoro model onto
 * its rapportilavoro row, or onto a new one, writes the employee's registry through
 * GestioneAnagraficaProvider and, after a successful save, copies the generated ids back into the
 * caller's objects. CancellaRapportoLavoro removes a relationship together with its dependent rows
 * in one save, and CancellaAnagrafica deletes a registry row by id.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaPDF.Modello;
using RapportiLavoro.Model;
using System;
using System.Collections.Generic;
using System.Linq;

namespace RapportiLavoro.DataAccess
{
  public partial class RapportiLavoroProvider
  {

    #region Metodi public

    public bool AggiornaRapportiLavoro(Dipendente item, Rapportilavoro rappdarec)
    {

      using (LibreriaDBContext obj = new LibreriaDBContext())
      {

        rapportilavoro rapportilavoro;
        rapportilavoro = obj.rapportilavoro.Where(rapportilavoro => rapportilavoro.Id == rappdarec.Id).FirstOrDefault();

        // No row with that id, for example Id 0 on a new model, means an insert; the entity is
        // added before the copy so it is tracked either way.
        if (rapportilavoro == null)
        {
          rapportilavoro = new rapportilavoro();
          obj.Add(rapportilavoro);
        }

        GestioneDB.CopiaProprieta(rappdarec, rapportilavoro);

        // A zero id from the model means no profile or account and is stored as null, leaving the
        // foreign key empty.
        if (rappdarec.IdProfiloSindacato == 0)
          rapportilavoro.IdProfiloSindacato = null;

        if (rappdarec.IdProfiloFondo == 0)
          rapportilavoro.IdProfiloFondo = null;


        if (rappdarec.IdContoCorrenteAzienda == 0)
          rapportilavoro.IdContoCorrenteAzienda = null;


        item.DatiAnagrafici.DataUltimaModifica = DateTime.Now;
        // PutAnagrafica saves the registry in bridator own call, so it stays saved even if the save
        // below fails.
        rapportilavoro.IdAnagrafica = GestioneAnagraficaProvider.PutAnagrafica(item.DatiAnagrafici).Id;

        // Stored as month times 100 plus the last two digits of the year, so month 3 of 2024 gives
        // 3*100 + 24 = 324; it stays null when either part is missing.
        rapportilavoro.MeseInizioVersamentoTesoreria = null;
        if (rappdarec.MeseInizioTesoreria != null && rappdarec.AnnoInizioTesoreria != null)
          rapportilavoro.MeseInizioVersamentoTesoreria = rappdarec.MeseInizioTesoreria.Value * 100 + (rappdarec.AnnoInizioTesoreria % 100);

        rapportilavoro.DataUltimaModifica = DateTime.Now;

        if (GestioneDB.Salvadati(obj))
        {
          // Writing the ids back lets a later call with the same objects find these rows and
          // update them instead of inserting again.
          item.DatiAnagrafici.Id = rapportilavoro.IdAnagrafica;
          rappdarec.Id = rapportilavoro.Id;
          return true;
        }
        else
        {
          return false;
        }
      }
    }

    public bool CancellaRapportoLavoro(Rapportilavoro item)
    {
      return CancellaRapportoLavoro(item.Id);
    }

    /// <summary>
    /// Dependent rows are removed before the relationship itself, and all removals are written by a
    /// single Salvadati call.
    /// </summary>
    public bool CancellaRapportoLavoro(int idrapportolavoro)
    {
      using (LibreriaDBContext obj = new LibreriaDBContext())
      {

        //Cancello i dati annuali
        obj.rapportilavorodatiannuali.RemoveRange(obj.rapportilavorodatiannuali.Where(x => x.IdRapportoLavoro == idrapportolavoro));

        //Cancello le presenze
        obj.dgpresenze.RemoveRange(obj.dgpresenze.Where(x => x.IdRapportiLavoro == idrapportolavoro));

        //Cancello il gprapportilavoro collegato
        obj.gprapportilavoro.RemoveRange(obj.gprapportilavoro.Where(x => x.IdRapportiLavoro == idrapportolavoro));

        // ToList loads the variant ids before the loop, so the queries inside it run only after
        // this one has been fully read.
        foreach (int idvariante in obj.rapportilavorovarianti.Where(rapportilavorovarianti => rapportilavorovarianti.IdRapportoLavoro == idrapportolavoro).Select(rapportilavorovarianti => rapportilavorovarianti.Id).ToList())
        {
          obj.valoripaga.RemoveRange(obj.valoripaga.Where(x => x.IdRapporto == idvariante));
          obj.rapportipelrelixnti.RemoveRange(obj.rapportipelrelixnti.Where(x => x.IdRapportilavorovarianti == idvariante)); //CANCELLO I VALORI DEL RAPPORTO ENTI
        }

        obj.RemoveRange(obj.rapportilavorovarianti.Where(x => x.IdRapportoLavoro == idrapportolavoro));
        obj.Remove(obj.rapportilavoro.FirstOrDefault(x => x.Id == idrapportolavoro));

        return GestioneDB.Salvadati(obj);
      }
    }

    /// <summary>
    /// Returns false when no registry has the id, otherwise the result of Salvadati.
    /// </summary>
    public bool CancellaAnagrafica(Anagrafica anagrafica)
    {
      using (LibreriaDBContext obj = new LibreriaDBContext())
      {
        anagrafica anag = obj.anagrafica.FirstOrDefault(x => x.Id == anagrafica.Id);
        if (anag == null)
          return false;
        obj.Remove(anag);
        return GestioneDB.Salvadati(obj);
      }
    }
    #endregion

  }
}
