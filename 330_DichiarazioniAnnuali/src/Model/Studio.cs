/*
 * Holds Id, Descrizione, TipoFornitore and CodiceFiscale as bindable properties. Each setter
 * stores the value and then calls OnPropertyChanged with the property name, with no validation.
 */
using Libreria;

namespace DichiarazioniAnnuali.Model;

public class Studio : ZENRELORModel
{
    private int id;

    private string descrizione;

    private string tipofornitore;

    private string codicefiscale;

    public int Id
    {
        get => id;
        set
        {
            id = value;
            OnPropertyChanged("Id");
        }
    }

    public string Descrizione
    {
        get => descrizione;
        set
        {
            descrizione = value;
            OnPropertyChanged("Descrizione");
        }
    }

    public string TipoFornitore
    {
        get => tipofornitore;
        set
        {
            tipofornitore = value;
            OnPropertyChanged("TipoFornitore");
        }
    }

    /// <summary>
    /// CodiceFiscale carries no LunghezzaMax attribute, so a string of any length is stored.
    /// </summary>
    public string CodiceFiscale
    {
        get => codicefiscale;
        set
        {
            codicefiscale = value;
            OnPropertyChanged("CodiceFiscale");
        }
    }
}
