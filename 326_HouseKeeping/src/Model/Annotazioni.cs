/*
 * Holds one annotation record as bindable properties. Each setter stores its field and then passes
 * the property's own name to the inherited OnPropertyChanged. No setter compares the old and new
 * values, so every assignment notifies, even when the value is unchanged. Alongside its stored
 * values, the record carries a collection of Annotazionipreparazionecamere items and a Selezionato
 * flag.
 */
using Libreria;
using LibreriaHotel.Model.Main;
using System.Collections.ObjectModel;

namespace HouseKeeping.Model {
  public class Annotazioni : ZENRELORModel {
    private int id;
    private string descrizione;
    private string note;
    private byte modulo;
    private string tipo;
    private ObservableCollection<Annotazionipreparazionecamere> annotazionipreparazionecamere;
    private bool selezionato;
    private int? valore;

    public int Id {
      get { return id; }
      set {
        id = value;
        OnPropertyChanged("Id");
      }
    }
    public string Descrizione {
      get { return descrizione; }
      set {
        descrizione = value;
        OnPropertyChanged("Descrizione");
      }
    }
    public string Note {
      get { return note; }
      set {
        note = value;
        OnPropertyChanged("Note");
      }
    }
    public byte Modulo {
      get { return modulo; }
      set {
        modulo = value;
        OnPropertyChanged("Modulo");
      }
    }
    public string Tipo {
      get { return tipo; }
      set {
        tipo = value;
        OnPropertyChanged("Tipo");
      }
    }
    /// <summary>
    /// Replacing the whole collection notifies under this name. Adding or removing items inside it
    /// raises the ObservableCollection's own change events instead, and this setter never runs.
    /// </summary>
    public ObservableCollection<Annotazionipreparazionecamere> AnnotazioniPreparazioneCamere {
      get { return annotazionipreparazionecamere; }
      set {
        annotazionipreparazionecamere = value;
        OnPropertyChanged("AnnotazioniPreparazioneCamere");
      }
    }
    public bool Selezionato {
      get { return selezionato; }
      set {
        selezionato = value;
        OnPropertyChanged("Selezionato");
      }
    }
    public int? Valore {
      get { return valore; }
      set {
        valore = value;
        OnPropertyChanged("Valore");
      }
    }
  }
}
