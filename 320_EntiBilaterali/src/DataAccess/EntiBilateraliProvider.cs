/*
 * Moves records between the entibilaterali database table and the bindable EntiBilaterali model
 * objects. Every method opens its own LibreriaDBContext inside a using block, so no entity stays
 * tracked between calls. Loading clears and refills the one collection created in the constructor,
 * so every call to GetEntiBilaterali hands back the same instance, and existing bindings see the
 * new rows through its change events. Aggiorna and Cancella each write one record and return
 * whatever GestioneDB.Salvadati reports for the save.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;

namespace EntiBilaterali.DataAccess
{
  public class EntiBilateraliProvider
  {
    /// <summary>
    /// Created once and never reassigned; callers keep a reference to it, so it is cleared and
    /// refilled in place rather than replaced.
    /// </summary>
    private ObservableCollection<EntiBilaterali.Model.EntiBilaterali> listaEntiBilaterali;

    public EntiBilateraliProvider()
    {
      listaEntiBilaterali = new ObservableCollection<EntiBilaterali.Model.EntiBilaterali>();
    }
    
    private void CaricaDati()
    {
      // Clearing first keeps repeated loads from duplicating rows, and on an ObservableCollection
      // it raises a reset to any bound view.
      listaEntiBilaterali.Clear();

      using (var dbContext = new LibreriaDBContext())
      {
        // Each row becomes a new model object, so objects handed out by an earlier load are not
        // the ones in the refreshed list.
        foreach (entibilaterali item in dbContext.entibilaterali)
        {
          var itemobs = new EntiBilaterali.Model.EntiBilaterali();

          // This field-by-field copy is mirrored in Aggiorna, so a new column must be added in
          // both places.
          itemobs.Id = item.Id;
          itemobs.Codice = item.Codice;
          itemobs.Descrizione = item.Descrizione;
          itemobs.BaseImponibile = item.BaseImponibile;
          itemobs.CodiceF24 = item.CodiceF24;
          itemobs.ContoCorrentePostale = item.ContoCorrentePostale;
          itemobs.DescrizioneAggiuntiva = item.DescrizioneAggiuntiva;
          itemobs.Iban1 = item.Iban1;
          itemobs.Iban2 = item.Iban2;
          itemobs.Iban3 = item.Iban3;
          itemobs.ImportoAzienda = item.ImportoAzienda;
          itemobs.ImportoAziendaPartTime = item.ImportoAziendaPartTime;
          itemobs.ImportoDipendente = item.ImportoDipendente;
          itemobs.ImportoDipendentePartTime = item.ImportoDipendentePartTime;
          itemobs.OrePartTime = item.OrePartTime;
          itemobs.IndirizzoPostale = item.IndirizzoPostale;
          itemobs.MeseEffettuazione = item.MeseEffettuazione;
          itemobs.PercentualeAzienda = item.PercentualeAzienda;
          itemobs.PercentualeDipendente = item.PercentualeDipendente;
          itemobs.PercentualeSolidarieta = item.PercentualeSolidarieta;
          itemobs.TipoPercentualeSolidarieta = item.TipoPercentualeSolidarieta;

          listaEntiBilaterali.Add(itemobs);
        }
      }
    }
    public ObservableCollection<EntiBilaterali.Model.EntiBilaterali> GetEntiBilaterali()
    {
      CaricaDati();
      return listaEntiBilaterali;
    }

    public bool Aggiorna(EntiBilaterali.Model.EntiBilaterali itemdarec,bool nuovo)
    {

      using (var dbContext = new LibreriaDBContext())
      {
        entibilaterali itemdaagg = null;

        // For an insert a fresh entity is built and added to the context only after its fields are
        // set; for an update the entity is fetched by Id, so the context tracks it and the
        // property writes below become the saved changes.
        if (nuovo) 
        {
          itemdaagg = new entibilaterali();
        }
        else
          itemdaagg = dbContext.entibilaterali.FirstOrDefault(z => z.Id == itemdarec.Id);

        // Id is never copied onto the entity: an update finds the row by Id, and an insert leaves
        // it at its default until the save.
        itemdaagg.Codice = itemdarec.Codice;
        itemdaagg.Descrizione = itemdarec.Descrizione;
        itemdaagg.BaseImponibile = itemdarec.BaseImponibile;
        itemdaagg.CodiceF24 = itemdarec.CodiceF24;
        itemdaagg.ContoCorrentePostale = itemdarec.ContoCorrentePostale;
        itemdaagg.DescrizioneAggiuntiva = itemdarec.DescrizioneAggiuntiva;
        itemdaagg.Iban1 = itemdarec.Iban1;
        itemdaagg.Iban2 = itemdarec.Iban2;
        itemdaagg.Iban3 = itemdarec.Iban3;
        itemdaagg.ImportoAzienda = itemdarec.ImportoAzienda;
        itemdaagg.ImportoDipendente = itemdarec.ImportoDipendente;
        itemdaagg.IndirizzoPostale = itemdarec.IndirizzoPostale;
        itemdaagg.MeseEffettuazione = itemdarec.MeseEffettuazione;
        itemdaagg.PercentualeAzienda = itemdarec.PercentualeAzienda;
        itemdaagg.PercentualeDipendente = itemdarec.PercentualeDipendente;
        itemdaagg.PercentualeSolidarieta = itemdarec.PercentualeSolidarieta;
        itemdaagg.ImportoAziendaPartTime = itemdarec.ImportoAziendaPartTime;
        itemdaagg.ImportoDipendentePartTime = itemdarec.ImportoDipendentePartTime;
        itemdaagg.OrePartTime = itemdarec.OrePartTime;
        itemdaagg.TipoPercentualeSolidarieta = itemdarec.TipoPercentualeSolidarieta;

        if ( nuovo )
          dbContext.entibilaterali.Add(itemdaagg);
        bool esito = GestioneDB.Salvadati(dbContext);

        // Id is copied back only when the save reports success, and for an insert this gives the
        // record bridator database Id.
        if ( esito )
          itemdarec.Id = itemdaagg.Id;

        return esito;
      }
    }

    public bool Cancella(EntiBilaterali.Model.EntiBilaterali itemdacanc)
    {
      using (var dbContext = new LibreriaDBContext())
      {
        // If no row has this Id nothing is removed, but the save is still attempted and its result
        // returned.
        entibilaterali itemdacancdb = dbContext.entibilaterali.FirstOrDefault(z => z.Id == itemdacanc.Id);
        if (itemdacancdb != null)
          dbContext.entibilaterali.Remove(itemdacancdb);
        bool esito = GestioneDB.Salvadati(dbContext);

        return esito;
      }
    }
  }
}
