/*
 * Holds a set of decimal and int values as plain properties on a class derived from ZENRELORModel,
 * and does no calculation of its own. Each property has a private backing field. Its getter
 * returns that field. Its setter stores the new value and then calls OnPropertyChanged with the
 * property's name. Setters do no validation, rounding or equality check, so every assignment
 * triggers the call, even one that repeats the current value.
 */
#region

using System.Windows.Controls;
using Libreria;

#endregion

namespace TfrStorico.Model;

/// <summary>
/// Derives from ZENRELORModel for the OnPropertyChanged method that every setter here calls.
/// </summary>
public class DatiCalcolo : ZENRELORModel
{
    #region Variabili

    private decimal rivalutazionetotalenetta;

    private decimal aliquotatfr;

    private decimal ritenutesaldotfr;

    private decimal tfrerogato;

    private decimal anticipazioni;

    private int mesitotali;

    private int mesi2000totali;

    /// <summary>
    /// Declared decimal, unlike the int month counts around it, so it can carry fractional month
    /// values.
    /// </summary>
    private decimal mesi2000utili;

    /// <summary>
    /// Decimal like mesi2000utili, so fractional values are kept rather than cut to whole months.
    /// </summary>
    private decimal mesi2001utili;

    private int mesi2000tempoparziale;

    /// <summary>
    /// An int, so only whole-number percentages fit, and nothing here limits the range to 0–100 or
    /// rejects negatives.
    /// </summary>
    private int percentuale2000tempoparziale;

    private int mesi2001totali;

    private int mesi2001tempoparziale;

    private int percentuale2001tempoparziale;

    private decimal accantonamento2000;

    private decimal accantonamento2001;

    private decimal abbattimento;

    private decimal imponibiletotale;

    private decimal imponibile2000;

    private decimal imponibile2001;

    private decimal redditoriferimento;

    private decimal detrazionestagionali;

    private decimal detrazione;

    private decimal ritenuteanticipi;

    private decimal netto;

    #endregion

    #region Proprieta

    public decimal RivalutazioneTotaleNetta
    {
        get => rivalutazionetotalenetta;
        set
        {
            rivalutazionetotalenetta = value;
            // The field is written before the notification, so anything reacting to it reads the
            // new value. The name is a string literal and must be changed by hand if the property
            // is renamed.
            OnPropertyChanged("RivalutazioneTotaleNetta");
        }
    }

    public decimal AliquotaTfr
    {
        get => aliquotatfr;
        set
        {
            aliquotatfr = value;
            OnPropertyChanged("AliquotaTfr");
        }
    }

    public decimal RitenuteSaldoTfr
    {
        get => ritenutesaldotfr;
        set
        {
            ritenutesaldotfr = value;
            OnPropertyChanged("RitenuteSaldoTfr");
        }
    }

    public decimal TfrErogato
    {
        get => tfrerogato;
        set
        {
            tfrerogato = value;
            OnPropertyChanged("TfrErogato");
        }
    }

    public decimal Anticipazioni
    {
        get => anticipazioni;
        set
        {
            anticipazioni = value;
            OnPropertyChanged("Anticipazioni");
        }
    }

    /// <summary>
    /// Not derived from Mesi2000Totali and Mesi2001Totali; it holds only what is assigned, so
    /// keeping the three consistent is up to the code that sets them.
    /// </summary>
    public int MesiTotali
    {
        get => mesitotali;
        set
        {
            mesitotali = value;
            OnPropertyChanged("MesiTotali");
        }
    }

    public int Mesi2000Totali
    {
        get => mesi2000totali;
        set
        {
            mesi2000totali = value;
            OnPropertyChanged("Mesi2000Totali");
        }
    }

    public decimal Mesi2000Utili
    {
        get => mesi2000utili;
        set
        {
            mesi2000utili = value;
            OnPropertyChanged("Mesi2000Utili");
        }
    }

    public decimal Mesi2001Utili
    {
        get => mesi2001utili;
        set
        {
            mesi2001utili = value;
            OnPropertyChanged("Mesi2001Utili");
        }
    }

    public int Mesi2000TempoParziale
    {
        get => mesi2000tempoparziale;
        set
        {
            mesi2000tempoparziale = value;
            OnPropertyChanged("Mesi2000TempoParziale");
        }
    }

    /// <summary>
    /// Stored exactly as given, with no range check.
    /// </summary>
    public int Percentuale2000TempoParziale
    {
        get => percentuale2000tempoparziale;
        set
        {
            percentuale2000tempoparziale = value;
            OnPropertyChanged("Percentuale2000TempoParziale");
        }
    }

    public int Mesi2001Totali
    {
        get => mesi2001totali;
        set
        {
            mesi2001totali = value;
            OnPropertyChanged("Mesi2001Totali");
        }
    }

    public int Mesi2001TempoParziale
    {
        get => mesi2001tempoparziale;
        set
        {
            mesi2001tempoparziale = value;
            OnPropertyChanged("Mesi2001TempoParziale");
        }
    }

    public int Percentuale2001TempoParziale
    {
        get => percentuale2001tempoparziale;
        set
        {
            percentuale2001tempoparziale = value;
            OnPropertyChanged("Percentuale2001TempoParziale");
        }
    }

    /// <summary>
    /// An independent value; setting it does not update Abbattimento, the Imponibile properties or
    /// Netto.
    /// </summary>
    public decimal Accantonamento2000
    {
        get => accantonamento2000;
        set
        {
            accantonamento2000 = value;
            OnPropertyChanged("Accantonamento2000");
        }
    }

    public decimal Accantonamento2001
    {
        get => accantonamento2001;
        set
        {
            accantonamento2001 = value;
            OnPropertyChanged("Accantonamento2001");
        }
    }

    public decimal Abbattimento
    {
        get => abbattimento;
        set
        {
            abbattimento = value;
            OnPropertyChanged("Abbattimento");
        }
    }

    /// <summary>
    /// Not computed from Imponibile2000 and Imponibile2001; assigning one of them leaves this value
    /// unchanged.
    /// </summary>
    public decimal ImponibileTotale
    {
        get => imponibiletotale;
        set
        {
            imponibiletotale = value;
            OnPropertyChanged("ImponibileTotale");
        }
    }

    public decimal Imponibile2000
    {
        get => imponibile2000;
        set
        {
            imponibile2000 = value;
            OnPropertyChanged("Imponibile2000");
        }
    }

    public decimal Imponibile2001
    {
        get => imponibile2001;
        set
        {
            imponibile2001 = value;
            OnPropertyChanged("Imponibile2001");
        }
    }

    public decimal RedditoRiferimento
    {
        get => redditoriferimento;
        set
        {
            redditoriferimento = value;
            OnPropertyChanged("RedditoRiferimento");
        }
    }

    public decimal DetrazioneStagionali
    {
        get => detrazionestagionali;
        set
        {
            detrazionestagionali = value;
            OnPropertyChanged("DetrazioneStagionali");
        }
    }

    /// <summary>
    /// Kept separate from DetrazioneStagionali, and neither setter adjusts the other.
    /// </summary>
    public decimal Detrazione
    {
        get => detrazione;
        set
        {
            detrazione = value;
            OnPropertyChanged("Detrazione");
        }
    }

    public decimal RitenuteAnticipi
    {
        get => ritenuteanticipi;
        set
        {
            ritenuteanticipi = value;
            OnPropertyChanged("RitenuteAnticipi");
        }
    }

    /// <summary>
    /// Not derived from the other amounts; it shows only the last value assigned, which may be zero
    /// if nothing has set it.
    /// </summary>
    public decimal Netto
    {
        get => netto;
        set
        {
            netto = value;
            OnPropertyChanged("Netto");
        }
    }

    #endregion

    #region Costruttori

    /// <summary>
    /// Leaves every field at its default of zero until the properties are assigned.
    /// </summary>
    public DatiCalcolo() { }

    #endregion
}
