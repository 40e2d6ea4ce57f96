/*
 * Extends the shared company record with the data that the consuntivo screens read about a
 * building: its staircases, allocation tables, quotas and related buildings, plus the address,
 * municipality text and administrator name that go into report headers. Each setter stores the
 * value and then raises a change notice through the base class, even when the value is unchanged.
 */
using GestioneAnagrafica.Model;
using System.Collections.ObjectModel;

namespace BilancioConsuntivo.Model;

/// <summary>
/// Has the same name as its base class, so the base must be written with its full namespace; inside
/// this namespace, Aziende means this subclass.
/// </summary>
public class Aziende : GestioneAnagrafica.Model.Aziende
{
    ObservableCollection<Condominiscale> listascale;
    /// <summary>
    /// Replacing the collection notifies bindings; adding or removing items is reported by the
    /// ObservableCollection itself.
    /// </summary>
    public ObservableCollection<Condominiscale> ListaScale
    {
        get { return listascale; }
        set
        {
            listascale = value;
            base.OnPropertyChanged("ListaScale");
        }
    }

    ObservableCollection<Condominitabelle> listatabelle;
    public ObservableCollection<Condominitabelle> ListaTabelle
    {
        get { return listatabelle; }
        set
        {
            listatabelle = value;
            base.OnPropertyChanged("ListaTabelle");
        }
    }

    ObservableCollection<Condominiquote> listaquote;
    public ObservableCollection<Condominiquote> ListaQuote
    {
        get { return listaquote; }
        set
        {
            listaquote = value;
            base.OnPropertyChanged("ListaQuote");
        }
    }

    ObservableCollection<Condomini> listacondomini;
    public ObservableCollection<Condomini> ListaCondomini
    {
        get { return listacondomini; }
        set
        {
            listacondomini = value;
            base.OnPropertyChanged("ListaCondomini");
        }
    }

    string indirizzo;
    public string Indirizzo
    {
        get { return indirizzo; }
        set
        {
            indirizzo = value;
            base.OnPropertyChanged("Indirizzo");
        }
    }

    string descrizionecomune;
    public string DescrizioneComune
    {
        get { return descrizionecomune; }
        set
        {
            descrizionecomune = value;
            base.OnPropertyChanged("DescrizioneComune");
        }
    }

    string amministratore;
    public string Amministratore
    {
        get { return amministratore; }
        set
        {
            amministratore = value;
            base.OnPropertyChanged("Amministratore");
        }
    }

    /// <summary>
    /// Starts with all four collections empty rather than null, so lookups such as
    /// ListaTabelle.First can run before any data is loaded.
    /// </summary>
    public Aziende()
    {
        this.ListaScale = new ObservableCollection<Condominiscale>();
        this.ListaQuote = new ObservableCollection<Condominiquote>();
        this.ListaTabelle = new ObservableCollection<Condominitabelle>();
        this.ListaCondomini = new ObservableCollection<Condomini>();
    }
}
