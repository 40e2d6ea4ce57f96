/*
 * Holds one record with guest and agency names, room, stay dates, totals and a collection of
 * Addebiti, each property storing its value and then calling the inherited OnPropertyChanged with
 * its own name. The setters do no checks and derive nothing: TotaleSoggiorno and TotaleExtras are
 * kept as assigned, not computed from ListaAddebiti, and the date pairs are never compared.
 * Value-type fields start at 0, false or DateTime.MinValue, and the collection and nullable fields
 * start at null.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace LibreriaHotel.Model;

/// <summary>
/// Inherits OnPropertyChanged from ZENRELORModel. Unlike Partite and Tipiincassi, it does not
/// implement IDataErrorInfo, so no field reports a validation message here.
/// </summary>
public class Destinatari: ZENRELORModel
{
    #region Costruttori
    /// <summary>
    /// Costruttore pubblico del modello.
    /// </summary>
    public Destinatari()
    {
        // Valori impostati per default nel constructor vengono sovrascritti 
        // dai default nel database (istruzione HasDefaultValueSql o HasDefaultValue in Entity Framework)
    }
    #endregion

    #region Dichiarazione membri privati
    private int id;
    private string nomeospite;
    private string nomeagenzia;
    /// <summary>
    /// Nullable, so an entry can exist without a Clifor key, while Clifor.Id itself is a plain int.
    /// </summary>
    private int? idclifor;
    /// <summary>
    /// A string here, while Clifor.Codice is an int.
    /// </summary>
    private string codice;
    private string camera;
    private string descrizione;
    private string arrangiamento;
    private int idstruttura;
    /// <summary>
    /// A plain bool, so it is false by default, and unlike the sw flags in Clifor it has no null
    /// state.
    /// </summary>
    private bool swcontiseparati;
    /// <summary>
    /// Null until a collection is assigned, so code that reads ListaAddebiti must handle null
    /// before it enumerates.
    /// </summary>
    private ObservableCollection<Addebiti> listaaddebiti;
    /// <summary>
    /// The totals are stored values. Nothing in this class sums ListaAddebiti into them.
    /// </summary>
    private decimal? totalesoggiorno;
    private decimal? totaleextras;
    private DateTime? dataarrivo;
    private DateTime? datapartenza;
    private string addebito;
    private int progressivo;
    private DateTime? datainizio;
    /// <summary>
    /// Not nullable, unlike datainizio, so an unset end reads as DateTime.MinValue (1 January of
    /// year 1) rather than null.
    /// </summary>
    private DateTime datafine;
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
    /// NomeOspite
    /// </summary>
    public string NomeOspite
    {
        get => nomeospite;
        set
        {
            nomeospite = value;
            OnPropertyChanged(nameof(NomeOspite));
        }
    }

    /// <summary>
    /// NomeAgenzia
    /// </summary>
    public string NomeAgenzia
    {
        get => nomeagenzia;
        set
        {
            nomeagenzia = value;
            OnPropertyChanged(nameof(NomeAgenzia));
        }
    }

    /// <summary>
    /// IdClifor
    /// </summary>
    public int? IdClifor
    {
        get => idclifor;
        set
        {
            idclifor = value;
            OnPropertyChanged(nameof(IdClifor));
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
    /// Camera
    /// </summary>
    public string Camera
    {
        get => camera;
        set
        {
            camera = value;
            OnPropertyChanged(nameof(Camera));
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
    /// Arrangiamento
    /// </summary>
    public string Arrangiamento
    {
        get => arrangiamento;
        set
        {
            arrangiamento = value;
            OnPropertyChanged(nameof(Arrangiamento));
        }
    }

    /// <summary>
    /// IdStruttura
    /// </summary>
    public int IdStruttura
    {
        get => idstruttura;
        set
        {
            idstruttura = value;
            OnPropertyChanged(nameof(IdStruttura));
        }
    }

    /// <summary>
    /// swContiSeparati
    /// </summary>
    public bool swContiSeparati
    {
        get => swcontiseparati;
        set
        {
            swcontiseparati = value;
            OnPropertyChanged(nameof(swContiSeparati));
        }
    }

    /// <summary>
    /// ListaAddebiti
    /// </summary>
    public ObservableCollection<Addebiti> ListaAddebiti
    {
        get => listaaddebiti;
        set
        {
            // Replacing the collection raises a change for ListaAddebiti. Adding or removing items
            // in the current collection raises that collection's own CollectionChanged event
            // instead.
            listaaddebiti = value;
            OnPropertyChanged(nameof(ListaAddebiti));
        }
    }

    /// <summary>
    /// TotaleSoggiorno
    /// </summary>
    public decimal? TotaleSoggiorno
    {
        get => totalesoggiorno;
        set
        {
            // Stored as given. Changing ListaAddebiti does not update this value, and this setter
            // does not change TotaleExtras.
            totalesoggiorno = value;
            OnPropertyChanged(nameof(TotaleSoggiorno));
        }
    }

    /// <summary>
    /// TotaleExtras
    /// </summary>
    public decimal? TotaleExtras
    {
        get => totaleextras;
        set
        {
            totaleextras = value;
            OnPropertyChanged(nameof(TotaleExtras));
        }
    }

    /// <summary>
    /// DataArrivo
    /// </summary>
    public DateTime? DataArrivo
    {
        get => dataarrivo;
        set
        {
            // DataArrivo and DataPartenza are independent nullable dates. A departure before the
            // arrival is stored without complaint.
            dataarrivo = value;
            OnPropertyChanged(nameof(DataArrivo));
        }
    }

    /// <summary>
    /// DataPartenza
    /// </summary>
    public DateTime? DataPartenza
    {
        get => datapartenza;
        set
        {
            datapartenza = value;
            OnPropertyChanged(nameof(DataPartenza));
        }
    }

    /// <summary>
    /// Addebito
    /// </summary>
    public string Addebito
    {
        get => addebito;
        set
        {
            addebito = value;
            OnPropertyChanged(nameof(Addebito));
        }
    }

    /// <summary>
    /// Progressivo
    /// </summary>
    public int Progressivo
    {
        get => progressivo;
        set
        {
            // Any int is accepted. Nothing here assigns the next number or checks for duplicates.
            progressivo = value;
            OnPropertyChanged(nameof(Progressivo));
        }
    }

    /// <summary>
    /// DataInizio
    /// </summary>
    public DateTime? DataInizio
    {
        get => datainizio;
        set
        {
            // Null is allowed here. DataFine, by contrast, always holds a date.
            datainizio = value;
            OnPropertyChanged(nameof(DataInizio));
        }
    }

    /// <summary>
    /// DataFine
    /// </summary>
    public DateTime DataFine
    {
        get => datafine;
        set
        {
            // Any DateTime is stored, including MinValue, which is also the default. This setter
            // does not check the value against DataInizio.
            datafine = value;
            OnPropertyChanged(nameof(DataFine));
        }
    }
    #endregion
}
