#region

using Libreria;
using System.ComponentModel;

#endregion

// ReSharper disable once CheckNamespace
namespace CalcoloCedolini.Model;

/// <summary>
///     Classe di oggetti i cui dati vengono caricati da tabella "cedolinitipi"
/// </summary>
public class Cedolinitipi : ZENRELORModel, IDataErrorInfo
{
    private int id;
    private string descrizione;
    private int mesecompetenza;
    private int mesefiscale;
    private int mesecertificazione;
    private bool? swaddizionali;
    private bool? swratei;
    private string tipo;
    private bool? swcalendariosfasato;

    /// <summary>
    ///     Id
    /// </summary>
    public int Id
    {
        get => id;
        set
        {
            id = value;
            OnPropertyChanged("Id");
        }
    }

    /// <summary>
    ///     Nome cedolino
    /// </summary>
    [LunghezzaMax(30)]
    public string Descrizione
    {
        get => descrizione;

        set
        {
            descrizione = value;
            OnPropertyChanged("Descrizione");
        }
    }

    /// <summary>
    ///     riporta il mese di competenza
    /// </summary>
    public int MeseCompetenza
    {
        get => mesecompetenza;

        set
        {
            mesecompetenza = value;
            OnPropertyChanged("MeseCompetenza");
        }
    }

    /// <summary>
    ///     riporta il mese di competenza
    /// </summary>
    public int MMCompetenza
    {
        // MeseCompetenza packs year and month as AAAAMM, so the month is the last two digits:
        // 202403 % 100 gives 3.
        get => mesecompetenza % 100;

        set
        {
            // Keeps the current year and replaces the month: with 202403 stored, setting 11 gives
            // 2024 * 100 + 11 = 202411. Only "MMCompetenza" is notified, so bindings on
            // MeseCompetenza and AACompetenza are not refreshed by this setter.
            mesecompetenza = AACompetenza * 100 + value;
            OnPropertyChanged("MMCompetenza");
        }
    }

    /// <summary>
    ///     riporta l'anno di competenza
    /// </summary>
    public int AACompetenza
    {
        // Integer division drops the month: 202403 / 100 gives 2024. When nothing is set (0), both
        // year and month read 0.
        get => mesecompetenza / 100;

        set
        {
            // Keeps the current month and replaces the year: with 202403 stored, setting 2025
            // gives 202503. Only "AACompetenza" is notified.
            mesecompetenza = value * 100 + mesecompetenza % 100;
            OnPropertyChanged("AACompetenza");
        }
    }

    /// <summary>
    ///     Mese fiscale (di competenza delle retribuzioni)
    /// </summary>
    public int MeseFiscale
    {
        get => mesefiscale;

        set
        {
            mesefiscale = value;
            OnPropertyChanged("MeseFiscale");
        }
    }

    /// <summary>
    ///     mese fiscale di competenza delle retribuzioni
    /// </summary>
    public int MMFiscale
    {
        // Same AAAAMM packing as MeseCompetenza: 202412 % 100 gives 12.
        get => mesefiscale % 100;

        set
        {
            // Rebuilds the value from the current year and the new month. Only "MMFiscale" is
            // notified, not MeseFiscale or AAFiscale.
            mesefiscale = AAFiscale * 100 + value;
            OnPropertyChanged("MMFiscale");
        }
    }

    /// <summary>
    ///     anno fiscale di competenza delle retribuzioni
    /// </summary>
    public int AAFiscale
    {
        // 202412 / 100 gives 2024.
        get => mesefiscale / 100;

        set
        {
            // Keeps the month and replaces the year. Only "AAFiscale" is notified.
            mesefiscale = value * 100 + mesefiscale % 100;
            OnPropertyChanged("AAFiscale");
        }
    }

    /// <summary>
    ///     mese di competenza delle ritenute relative alle certificazioni
    /// </summary>
    public int MeseCertificazione
    {
        get => mesecertificazione;

        set
        {
            mesecertificazione = value;
            OnPropertyChanged("MeseCertificazione");
        }
    }

    /// <summary>
    ///     mese di competenza delle ritenute relative alle certificazioni
    /// </summary>
    public int MMCertificazione
    {
        // Same AAAAMM packing as the other two month fields.
        get => mesecertificazione % 100;

        set
        {
            // Rebuilds the value from the current year and the new month. Only "MMCertificazione"
            // is notified.
            mesecertificazione = AACertificazione * 100 + value;
            OnPropertyChanged("MMCertificazione");
        }
    }

    /// <summary>
    ///     anno di competenza delle ritenute relative alle certificazioni
    /// </summary>
    public int AACertificazione
    {
        get => mesecertificazione / 100;

        set
        {
            // Keeps the month and replaces the year. Only "AACertificazione" is notified.
            mesecertificazione = value * 100 + mesecertificazione % 100;
            OnPropertyChanged("AACertificazione");
        }
    }

    /// <summary>
    ///     Se c'è il SWINPS viene calcolato anche il contributo addizionale
    /// </summary>
    public bool? swAddizionali
    {
        get => swaddizionali;

        set
        {
            swaddizionali = value;
            OnPropertyChanged("swAddizionali");
        }
    }

    /// <summary>
    ///     indica cedolino riferito ai ratei
    /// </summary>
    public bool? swRatei
    {
        get => swratei;

        set
        {
            swratei = value;
            OnPropertyChanged("swRatei");
        }
    }

    /// <summary>
    ///     tipi di cedolino ad uso interno dell' applicazione<br />
    ///     usato per aprire la finestra corretta (cedolinimod o cedolinimodter)<br />
    ///     O: Ordinario<br />
    ///     T: a Termine<br />
    /// </summary>
    [LunghezzaMax(1)]
    public string Tipo
    {
        get => tipo;

        set
        {
            tipo = value;
            OnPropertyChanged("Tipo");
        }
    }

    /// <summary>
    ///     Iniizalizza un nuovo oggetto Cedolinitipi
    /// </summary>
    public Cedolinitipi()
    {
        // Assigned through the property, so a new object starts as an ordinary payslip and
        // OnPropertyChanged fires for "Tipo".
        Tipo = "O";
    }

    /// <summary>
    ///     Indica che le ore ordinarie e le frazioni dovranno essere prelevate dal cedolino del mese precedente
    /// </summary>
    public bool? swCalendarioSfasato
    {
        get => swcalendariosfasato;

        set
        {
            swcalendariosfasato = value;
            OnPropertyChanged("swCalendarioSfasato");
        }
    }

    /// <summary>
    ///     Descrizione dello swCalendarioSfasato
    /// </summary>
    public string DescrizCalendarioSfasato
    {
        get
        {
            // Both null and false count as "not shifted" and give an empty suffix. The leading
            // space lets the text be appended directly after another label.
            if (swCalendarioSfasato == true) return " CS";
            return string.Empty;
        }
    }

    /// <summary>
    ///     Messaggi associati all’oggetto
    /// </summary>
    public string Error => null;

    /// <summary>
    ///     Cattura messaggi in proprietà
    /// </summary>
    /// <param name="columnName">il nome della proprietà in errore</param>
    /// <returns>il messaggio associato all'errore</returns>
    public string this[string columnName]
    {
        get
        {
            // Every lookup re-checks all required fields and rewrites IsValid for the whole
            // object, not just for columnName. It starts at true and any failing check turns it
            // off, so the result reflects all checks whichever column is asked.
            IsValid = true;
            const string Msg = "Campo obbligatorio";
            string result = null;
            // A null and an empty description are treated the same as a missing value.
            if (string.IsNullOrEmpty(Descrizione))
            {
                IsValid = false;
                // The message is returned only for the column being asked about. A failing field
                // still clears IsValid even when another column is queried.
                if (columnName == "Descrizione") result = Msg;
            }

            // Zero is the unset value of the packed AAAAMM month, so a payslip with no reference
            // month is rejected.
            if (MeseCompetenza == 0)
            {
                IsValid = false;
                if (columnName == "MeseCompetenza") result = Msg;
            }

            // Null means the asked column has no error. Columns without a rule always return null.
            return result;
        }
    }
}
