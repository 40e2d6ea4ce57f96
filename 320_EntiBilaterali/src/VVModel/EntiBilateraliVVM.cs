/*
 * Drives the list and edit screens for these records. It keeps the loaded list, the record being
 * edited in ItemCorrente, the NuovoItem flag that picks insert or update, and the stack of user
 * controls that InfoPage uses for navigation. Aggiungi or Modifica set the current record and
 * flag, then push the edit control; saving or deleting goes through the provider and, on success,
 * reloads the list and returns to it.
 */
using EntiBilaterali.DataAccess;
using EntiBilaterali.Model;
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Controlli.Command;
using Libreria.GestioneTabelle;

namespace EntiBilaterali.VVModel
{
  /// <summary>
  /// Code and label pairs for the base options; Codice is byte? to match the model's
  /// BaseImponibile.
  /// </summary>
  public class BaseImponibile
  {
    public byte? Codice { set; get; }
    public string Descrizione { set; get; }
  }

  public class EntiBilateraliVVM : INotifyPropertyChanged
  {
    private List<BaseImponibile> basiimponibili;
    private BaseImponibile baseimponibile;
    
    /// <summary>
    /// Must be set before any navigation; Page1 creates it and pushes the list control as its first
    /// entry.
    /// </summary>
    public Stack<UserControl> ListaUC;

    private EntiBilaterali.Model.EntiBilaterali itemcorrente;
    private EntiBilateraliProvider provider;
    private ObservableCollection<Tabelle> listatipisolidarieta;

    public DelegateCommand AggiornaCommand { get; private set; }
    public DelegateCommand CancellaCommand { get; private set; }

    public BaseImponibile Baseimponibile
    {
      get { return baseimponibile; }
      set { baseimponibile = value; OnPropertyChanged("Baseimponibile"); }
    }

    public List<BaseImponibile> Basiimponibili
    {
      get { return basiimponibili; }
      set { basiimponibili = value; OnPropertyChanged("Basiimponibili"); }
    }

    public event PropertyChangedEventHandler PropertyChanged;

    public EntiBilaterali.Model.EntiBilaterali ItemCorrente
    {
      get { return itemcorrente; }
      set { itemcorrente = value; OnPropertyChanged("ItemCorrente"); }
    }

    public ObservableCollection<EntiBilaterali.Model.EntiBilaterali> ListaEntiBilaterali { get; private set; }
    
    public ObservableCollection<Tabelle> ListaTipiSolidarieta
    {
      get { return listatipisolidarieta; }
      set { listatipisolidarieta = value; OnPropertyChanged("ListaTipiSolidarieta"); }
    }

    public bool NuovoItem = false;

    public EntiBilateraliVVM(EntiBilateraliProvider provider)
    {
      this.provider = provider;
      ListaEntiBilaterali = this.provider.GetEntiBilaterali();
      
      // Both enable checks read ItemCorrente, so they assume Aggiungi or Modifica has already set
      // it.
      AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
      CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());

      Basiimponibili = new List<BaseImponibile>();
      // Entry with null code and label, letting the user choose no base.
      Basiimponibili.Add(new BaseImponibile());
      Basiimponibili.Add(new BaseImponibile() { Codice = 1, Descrizione = "Imponibile Sociale" });
      Basiimponibili.Add(new BaseImponibile() { Codice = 2, Descrizione = "Paga base più contingenza" });
      Basiimponibili.Add(new BaseImponibile() { Codice = 3, Descrizione = "Paga base più contingenza per gg. retrib." });

      ListaTipiSolidarieta = new ObservableCollection<Tabelle>();
      ListaTipiSolidarieta.Add(new Tabelle() { Codice = "P", Descrizione = "PERCENTUALE" } );
      ListaTipiSolidarieta.Add(new Tabelle() { Codice = "I", Descrizione = "IMPONIBILE" } );

    }

    private bool AbilitaAggiornaCommand()
    {
      if (ItemCorrente.IsValid)
        return true;
      else return false;
    }

    private bool AbilitaCancellaCommand()
    {
      if (ControlloCommand())
        return true;
      else return false;
    }

    /// <summary>
    /// An Id of 0 marks a record not yet saved, so delete stays disabled until a successful insert
    /// copies back bridator Id.
    /// </summary>
    private bool ControlloCommand()
    {
      if (ItemCorrente.Id == 0)
        return false;
      else return true;
    }

    private void AggiornaStato()
    {
      // ListaEntiBilaterali has no notifying setter, so this raises the change by hand.
      OnPropertyChanged("ListaEntiBilaterali");
    }

    protected void OnPropertyChanged(string propertyName)
    {
      if (this.PropertyChanged != null)
        this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
    }

    public void Aggiungi()
    {
      ItemCorrente = new EntiBilaterali.Model.EntiBilaterali();
      NuovoItem = true;
      VediPageGestione();
    }

    public void Modifica(EntiBilaterali.Model.EntiBilaterali item)
    {
      // The list's own object is edited, so changes show in the list at once; EsciPageGestione
      // reloads from the database, which drops edits that were never saved.
      ItemCorrente = item;
      NuovoItem = false;
      VediPageGestione();
    }

    public void EsciPageGestione()
    {
      ListaEntiBilaterali = provider.GetEntiBilaterali();
      InfoPage.EsciPage(ListaUC);
    }

    public void VediPageGestione()
    {
      Libreria.InfoPage.VediPage<UCEntiBilateraliGestione>(ListaUC, this);
    }

    public void Aggiorna()
    {
      // The duplicate check runs only for new records and compares against the loaded list with
      // case-sensitive string equality: with "EB1" already present, a new "EB1" is refused but
      // "eb1" goes on to the provider.
      if ( NuovoItem && ListaEntiBilaterali.Where( z => z.Codice == ItemCorrente.Codice).Count() > 0)
      {
        MessageBox.Show("Attenzione! Codice già presente.",InfoGlobali.TitoloMessaggio);
        return;
      }

      // On a failed save the edit page stays open, and no message is shown here.
      if (!provider.Aggiorna(ItemCorrente, NuovoItem))
        return;
      EsciPageGestione();
      AggiornaStato();
    }

    public void Cancella()
    {
      // No is the default button, so pressing Enter cancels the deletion.
      if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
      MessageBoxImage.Warning,
      MessageBoxResult.No) == MessageBoxResult.No)
        return;

      if (!provider.Cancella(ItemCorrente))
        return;

      EsciPageGestione();
      AggiornaStato();
    }
  }
}
