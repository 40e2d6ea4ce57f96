/*
 * Holds one housekeeping staff member as notifying properties: its own Id, an IdAnagrafica key,
 * name parts, a short code, a print-selection flag and a linked Anagrafica object. IdAnagrafica
 * and the Anagrafica reference are set separately, and nothing here keeps the key equal to the
 * linked object's identity, so the two can disagree unless callers set both.
 */
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaHotel.Model.Main;

namespace HouseKeeping.Model {
  public class Cameriere : ZENRELORModel {
    private int id;
    private int idanagrafica;
    /// <summary>
    /// NomeCompleto is stored independently of Cognome and Nome; changing either part does not
    /// update it or raise bridator notification.
    /// </summary>
    private string nomecompleto;
    private string cognome;
    private string nome;
    private string sigla;
    private bool selezionestampa;
    private Anagrafica anagrafica;

    public int Id {
      get { return id; }
      set {
        id = value;
        OnPropertyChanged("Id");
      }
    }
    public int IdAnagrafica {
      get { return idanagrafica; }
      set {
        idanagrafica = value;
        OnPropertyChanged("IdAnagrafica");
      }
    }
    public string NomeCompleto {
      get { return nomecompleto; }
      set {
        nomecompleto = value;
        OnPropertyChanged("NomeCompleto");
      }
    }
    public string Cognome {
      get { return cognome; }
      set {
        cognome = value;
        OnPropertyChanged("Cognome");
      }
    }
    public string Nome {
      get { return nome; }
      set {
        nome = value;
        OnPropertyChanged("Nome");
      }
    }
    public string Sigla {
      get { return sigla; }
      set {
        sigla = value;
        OnPropertyChanged("Sigla");
      }
    }
    public bool SelezioneStampa {
      get { return selezionestampa; }
      set {
        selezionestampa = value;
        OnPropertyChanged("SelezioneStampa");
      }
    }
    /// <summary>
    /// Replacing the Anagrafica reference notifies under Anagrafica only. Changes made inside the
    /// referenced object do not pass through this setter.
    /// </summary>
    public Anagrafica Anagrafica {
      get { return anagrafica; }
      set {
        anagrafica = value;
        OnPropertyChanged("Anagrafica");
      }
    }
  }
}
