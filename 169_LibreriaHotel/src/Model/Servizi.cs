using System;
using System.Collections.ObjectModel;
using Libreria;

namespace LibreriaHotel.Model;

/// <summary>
/// Model for a service. Bridator prices per department are held in Reparti.
/// </summary>
public class Servizi: ZENRELORModel
{
    #region Costruttori
    /// <summary>
    /// Costruttore pubblico del modello.
    /// </summary>
    public Servizi()
    {
        // Valori impostati per default nel constructor vengono sovrascritti 
        // dai default nel database (istruzione HasDefaultValueSql o HasDefaultValue in Entity Framework)
    }
    #endregion

    #region Dichiarazione membri privati
    private int id;
    private string codice;
    private string descrizione;
    private string codiceiva;
    /// <summary>
    /// All the flags here are nullable. A null value means the flag was never set, which is not the
    /// same as false, so callers must decide how to read null.
    /// </summary>
    private bool? htlswaddebitopersona;
    private byte? htlperiodicita;
    private bool? swobsoleto;
    private string htltiposervizio;
    private bool? htlswincidenzasalabreakfast;
    private bool? htlswincidenzasalalunch;
    private bool? htlswincidenzasaladinner;
    private bool? swcodiceivaservizialberghieri;
    private DateTime? datafineutilizzo;
    private ObservableCollection<Servizireparti> reparti;
    #endregion

    #region Proprietà
    /// <summary>
    /// Id. Chiave primaria
    /// </summary>
    public int Id
    {
        get => id;
        set
        {
            id = value;
            OnPropertyChanged(nameof(Id));
        }
    }

    /// <summary>
    /// Codice
    /// </summary>
    public string Codice
    {
        get => codice;
        set
        {
            codice = value;
            OnPropertyChanged(nameof(Codice));
        }
    }

    /// <summary>
    /// Descrizione
    /// </summary>
    public string Descrizione
    {
        get => descrizione;
        set
        {
            descrizione = value;
            OnPropertyChanged(nameof(Descrizione));
        }
    }

    /// <summary>
    /// Codice IVA
    /// </summary>
    public string CodiceIva
    {
        get => codiceiva;
        set
        {
            codiceiva = value;
            OnPropertyChanged(nameof(CodiceIva));
        }
    }

    /// <summary>
    /// Flag per gestire che il servizio alberghiero è stato addebitato a persona.
    /// Nella gestione fatturazione per trasferimento persone il servizio non deve
    /// venire fatturato.
    /// </summary>
    public bool? htlswAddebitoPersona
    {
        get => htlswaddebitopersona;
        set
        {
            htlswaddebitopersona = value;
            OnPropertyChanged(nameof(htlswAddebitoPersona));
        }
    }

    /// <summary>
    /// Periodicità servizio. Una delle seguenti
    ///0	Periodicita evento già verificato
    ///1	Daily evento da verificare
    ///2	Rate charge a forfait per soggiorno
    ///3	Rate charge evento da verificare (NON UTILIZZATO)
    ///4	Rate charge ricorrente
    /// </summary>
    public byte? htlPeriodicita
    {
        // Only the codes 0 to 4 listed above carry meaning. The byte type still accepts up to 255
        // and nothing here checks the range.
        get => htlperiodicita;
        set
        {
            htlperiodicita = value;
            OnPropertyChanged(nameof(htlPeriodicita));
        }
    }

    /// <summary>
    /// Servizio obsoleto. Per queste tipologie di servizi è possibile al caricamento chiedere 
    /// se inserire un servizio equivalente attivo.
    /// </summary>
    public bool? swObsoleto
    {
        get => swobsoleto;
        set
        {
            swobsoleto = value;
            OnPropertyChanged(nameof(swObsoleto));
        }
    }

    /// <summary>
    /// Tipologia di servizio. Una tra le seguenti:
    /// -BR	Breakfast
    /// -D	Dinner
    /// -F	Food
    /// -L	Lunch
    /// -R	Room (soggiorno)
    /// -S	Satisfaction survey, intervista ospiti
    /// -T	Taxi
    /// -V	Everything Else
    /// -W Free Wi-Fi
    /// </summary>
    public string htlTipoServizio
    {
        // The value is stored as given. Nothing here checks it against the listed codes or their
        // letter case.
        get => htltiposervizio;
        set
        {
            htltiposervizio = value;
            OnPropertyChanged(nameof(htlTipoServizio));
        }
    }

    /// <summary>
    /// Flag per gestire sala prime colazione
    /// </summary>
    public bool? htlswIncidenzaSalaBreakfast
    {
        get => htlswincidenzasalabreakfast;
        set
        {
            htlswincidenzasalabreakfast = value;
            OnPropertyChanged(nameof(htlswIncidenzaSalaBreakfast));
        }
    }

    /// <summary>
    /// Flag per gestire sala pranzo
    /// </summary>
    public bool? htlswIncidenzaSalaLunch
    {
        get => htlswincidenzasalalunch;
        set
        {
            htlswincidenzasalalunch = value;
            OnPropertyChanged(nameof(htlswIncidenzaSalaLunch));
        }
    }

    /// <summary>
    /// Flag per gestire sala cena
    /// </summary>
    public bool? htlswIncidenzaSalaDinner
    {
        get => htlswincidenzasaladinner;
        set
        {
            htlswincidenzasaladinner = value;
            OnPropertyChanged(nameof(htlswIncidenzaSalaDinner));
        }
    }

    /// <summary>
    /// Quando è attiva questa impostazione il codice iva del servizio alberghiero viene 
    /// riportato (se è gestito sul coto clienti) dalla tabella servizi.
    /// Attenzione che la gestione di uno o l'altro flag non sarà più possibile per il periodo di cessazione
    /// delle sottocodifiche. Quindi la tabella servizi alberghieri di variabili potrà essere
    /// rimappata solo sulla gestione normale dei servizi.
    /// </summary>
    public bool? swCodiceIvaServiziAlberghieri
    {
        get => swcodiceivaservizialberghieri;
        set
        {
            swcodiceivaservizialberghieri = value;
            OnPropertyChanged(nameof(swCodiceIvaServiziAlberghieri));
        }
    }

    /// <summary>
    /// Data fine utilizzo di un servizio. E' espressamente preposto per i servizi
    /// che riportano la data di obsolescenza/deprecazione
    /// </summary>
    public DateTime? DataFineUtilizzo
    {
        // Null means the service has no end-of-use date. The setter does not keep this in line
        // with swObsoleto.
        get => datafineutilizzo;
        set
        {
            datafineutilizzo = value;
            OnPropertyChanged(nameof(DataFineUtilizzo));
        }
    }

    /// <summary>
    /// Lista dei reparti assegnati al servizio
    /// </summary>
    public ObservableCollection<Servizireparti> Reparti
    {
        // Null until it is assigned or loaded. Replacing the whole collection raises the
        // notification, while adding or removing items raises only the collection's own events.
        get => reparti;
        set { reparti = value;
            OnPropertyChanged(nameof(Reparti));
        }    
    }

    #endregion
}
