/*
 * View-model for one assistance request bound to WPF views. Each notifying property stores its
 * backing field and then calls the inherited OnPropertyChanged with its own name, and some setters
 * also announce dependent display properties. The IDataErrorInfo validation requires NomeContatto
 * and Descrizione and sets the inherited IsValid flag. Display-only members (priority, state and
 * extended descriptions, Visibility flags, lock colour, formatted request date) sit beside the
 * stored fields, and ListaInterventi holds the request's interventions.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Media;
using Libreria;

namespace GestioneInterventi.Model;

public class Assistenza : ZENRELORModel,IDataErrorInfo
{
    int id;
    int licenzauso;
    DateTime datarichiesta;
    string nomecontatto;
    string descrizione;
    int? idmodulo;
    /// <summary>
    /// Priorita is a byte, so its range is 0–255.
    /// </summary>
    byte priorita;
    string stato;
    bool? swpresenzaallegati;
    bool? swletturachiusura;
    bool? swletturachiusuracomunicazione;
    string siglaoperatore;
    DateTime? dataora;
    string nometerminale;
    bool? swurgenza;
    string descrizionepriorita;
    string descrizioneestesa;
    string descrizionecore;
    Visibility swvisurgenza;
    Visibility swvisestesa;
    Visibility swviscore;
    string descrizionestato;
    string ragionprinevane;
    string telefono;
    ObservableCollection<Interventi> listainterventi;
    StatoLock islocked;
    /// <summary>
    /// Holds the last colour that ColoreLock computed.
    /// </summary>
    Brush colorelock;
    string visdatarichiesta;
    bool? swassistenzaestesa;
    bool? swcloud;
    bool? swassistenzabloccata;
    bool? swbloccoamministrazione;

    public int Id
    {
        get
        {
            return id;
        }
        set
        {
            id = value;
            OnPropertyChanged("Id");
        }
    }
    public int LicenzaUso
    {
        get
        {
            return licenzauso;
        }
        set
        {
            licenzauso = value;
            OnPropertyChanged("LicenzaUso");
        }
    }
    /// <summary>
    /// Setting DataRichiesta also notifies VisDataRichiesta, because that text is derived from this
    /// field.
    /// </summary>
    public DateTime DataRichiesta
    {
        get
        {
            return datarichiesta;
        }
        set
        {
            datarichiesta = value;
            OnPropertyChanged("DataRichiesta");
            OnPropertyChanged("VisDataRichiesta");
        }
    }
    /// <summary>
    /// LunghezzaMax declares the maximum lengths: 30 here, 500 for Descrizione, 2 for Stato. The
    /// setters themselves do not truncate.
    /// </summary>
    [LunghezzaMax(30)]
    public string NomeContatto
    {
        get
        {
            return nomecontatto;
        }
        set
        {
            nomecontatto = value;
            OnPropertyChanged("NomeContatto");
        }
    }
    [LunghezzaMax(500)]
    public string Descrizione
    {
        get
        {
            return descrizione;
        }
        set
        {
            descrizione = value;
            OnPropertyChanged("Descrizione");
        }
    }
    public int? IdModulo
    {
        get
        {
            return idmodulo;
        }
        set
        {
            idmodulo = value;
            OnPropertyChanged("IdModulo");
        }
    }
    public byte Priorita
    {
        get
        {
            return priorita;
        }
        set
        {
            priorita = value;
            OnPropertyChanged("Priorita");
        }
    }
    [LunghezzaMax(2)]
    public string Stato
    {
        get
        {
            return stato;
        }
        set
        {
            stato = value;
            OnPropertyChanged("Stato");
        }
    }
    public bool? swPresenzaAllegati
    {
        get
        {
            return swpresenzaallegati;
        }
        set
        {
            swpresenzaallegati = value;
            OnPropertyChanged("swPresenzaAllegati");
        }
    }
    public bool? swLetturaChiusura
    {
        get
        {
            return swletturachiusura;
        }
        set
        {
            swletturachiusura = value;
            OnPropertyChanged("swLetturaChiusura");
        }
    }
    public bool? swLetturaChiusuraComunicazione
    {
        get
        {
            return swletturachiusuracomunicazione;
        }
        set
        {
            swletturachiusuracomunicazione = value;
            OnPropertyChanged("swLetturaChiusuraComunicazione");
        }
    }
    public string SiglaOperatore
    {
        get
        {
            return siglaoperatore;
        }
        set
        {
            siglaoperatore = value;
            OnPropertyChanged("SiglaOperatore");
        }
    }
    public DateTime? DataOra
    {
        get
        {
            return dataora;
        }
        set
        {
            dataora = value;
            OnPropertyChanged("DataOra");
        }
    }
    public string NomeTerminale
    {
        get
        {
            return nometerminale;
        }
        set
        {
            nometerminale = value;
            OnPropertyChanged("NomeTerminale");
        }
    }
    public bool? swUrgenza
    {
        get
        {
            return swurgenza;
        }
        set
        {
            swurgenza = value;
            OnPropertyChanged("swUrgenza");
        }
    }
    /// <summary>
    /// The object-level error is always null; errors are reported per property through the indexer.
    /// </summary>
    public string Error
    {
        get
        {
            return null;
        }
    }
    /// <summary>
    /// WPF calls this for each bound property. Both required fields are checked on every call, so
    /// IsValid reflects the whole object, but a message is returned only for the column asked.
    /// Example: with NomeContatto empty and Descrizione filled, a call for "Descrizione" sets
    /// IsValid to false yet returns null.
    /// </summary>
    public string this[string columnName]
    {
        get 
        {
            IsValid = true;
            string campoobbligatorio = "Campo obbligatorio";
            string err = null;
            if (string.IsNullOrEmpty(this.NomeContatto))
            {
                IsValid = false;
                if (columnName == "NomeContatto")
                    err = campoobbligatorio;
            }
            if (string.IsNullOrEmpty(this.Descrizione))
            {
                IsValid = false;
                if (columnName == "Descrizione")
                    err = campoobbligatorio;
            }
            return err;
        }
    }
    public string DescrizionePriorita
    {
        get
        {
            return descrizionepriorita;
        }
        set
        {
            descrizionepriorita = value;
            OnPropertyChanged("DescrizionePriorita");
        }
    }
    public string DescrizioneEstesa
    {
        get
        {
            return descrizioneestesa;
        }
        set
        {
            descrizioneestesa = value;
            OnPropertyChanged("DescrizioneEstesa");
        }
    }
    public string DescrizioneCore
    {
        get
        {
            return descrizionecore;
        }
        set
        {
            descrizionecore = value;
            OnPropertyChanged("DescrizioneCore");
        }
    }
    public Visibility swVisUrgenza
    {
        get
        {
            return swvisurgenza;
        }
        set
        {
            swvisurgenza = value;
            OnPropertyChanged("swVisUrgenza");
        }
    }
    public Visibility swVisestesa
    {
        get
        {
            return swvisestesa;
        }
        set
        {
            swvisestesa = value;
            OnPropertyChanged("swVisestesa");
        }
    }
    public Visibility swVisCore
    {
        get
        {
            return swviscore;
        }
        set
        {
            swviscore = value;
            OnPropertyChanged("swVisCore");
        }
    }
    public string DescrizioneStato
    {
        get
        {
            return descrizionestato;
        }
        set
        {
            descrizionestato = value;
            OnPropertyChanged("DescrizioneStato");
        }
    }
    public string RagionprineVane
    {
        get
        {
            return ragionprinevane;
        }
        set
        {
            ragionprinevane = value;
            OnPropertyChanged("RagionprineVane");
        }
    }
    public string Telefono
    {
        get
        {
            return telefono;
        }
        set
        {
            telefono = value;
            OnPropertyChanged("Telefono");
        }
    }
    public ObservableCollection<Interventi> ListaInterventi
    {
        get
        {
            return listainterventi;
        }
        set
        {
            listainterventi = value;
            OnPropertyChanged("ListaInterventi");
        }
    }
    /// <summary>
    /// Changing the lock state also notifies ColoreLock, so the bound colour refreshes.
    /// </summary>
    public StatoLock IsLocked
    {
        get
        {
            return islocked;
        }
        set
        {
            islocked = value;
            OnPropertyChanged("IsLocked");
            OnPropertyChanged("ColoreLock");
        }
    }
    /// <summary>
    /// Libero maps to white, BloccatoFsaTrasporto to red and BloccatoFsaAssistenza to green. Any
    /// other state keeps the last colour computed, which is null before the first match.
    /// </summary>
    public Brush ColoreLock
    {
        get
        {
            switch (islocked)
            {
                case StatoLock.Libero:
                    colorelock = Brushes.White;
                    break;
                case StatoLock.BloccatoFsaTrasporto:
                    colorelock = Brushes.Red;
                    break;
                case StatoLock.BloccatoFsaAssistenza:
                    colorelock = Brushes.Green;
                    break;
            }
            return colorelock;
        }
    }
    /// <summary>
    /// The getter always formats datarichiesta as day, month, four-digit year and 24-hour time. In
    /// .NET format strings "/" becomes the current culture's date separator. A value set here is
    /// not what the getter returns.
    /// </summary>
    public string VisDataRichiesta
    {
        get
        {
            return datarichiesta.ToString("dd/MM/yyyy HH:mm");
        }
        set
        {
            visdatarichiesta = value;
        }
    }
    public bool? swAssistenzaEstesa
    {
        get
        {
            return swassistenzaestesa;
        }
        set
        {
            swassistenzaestesa = value;
            OnPropertyChanged("swAssistenzaEstesa");
        }
    }
    public bool? swCloud
    {
        get
        {
            return swcloud;
        }
        set
        {
            swcloud = value;
            OnPropertyChanged("swCloud");
        }
    }
    public bool? swAssistenzaBloccata
    {
        get
        {
            return swassistenzabloccata;
        }
        set
        {
            swassistenzabloccata = value;
            OnPropertyChanged("swAssistenzaBloccata");
        }
    }
    public bool? swBloccoAmministrazione
    {
        get
        {
            return swbloccoamministrazione;
        }
        set
        {
            swbloccoamministrazione = value;
            OnPropertyChanged("swBloccoAmministrazione");
        }
    }
    /// <summary>
    /// These two have no backing field and raise no change notification, so bindings do not see
    /// later changes.
    /// </summary>
    public string NumeroTelefono { get; set; }
    public int IdAnagrafica { get; set; }
}
