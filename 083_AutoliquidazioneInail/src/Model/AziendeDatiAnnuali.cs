/*
 * Bindable yearly INAIL settings for a company: one advance amount and five nullable flags. Each
 * value sits in a private field and is announced through the base class's OnPropertyChanged, so
 * views bound to these properties refresh when they are set.
 */
using Libreria;

namespace AutoliquidazioneInail.Model;

public class AziendeDatiAnnuali : ZENRELORModel
{
    private decimal? importoanticipatoinail;
    /// <summary>
    /// Setters notify on every assignment, even when the new value equals the old one.
    /// </summary>
    public decimal? ImportoAnticipatoInail
    {
        get { return importoanticipatoinail; }
        set
        {
            importoanticipatoinail = value;
            // The string passed must match the property name exactly, or listeners watching this
            // property miss the change.
            OnPropertyChanged(propertyName: "ImportoAnticipatoInail");
        }
    }
    /// <summary>
    /// The flags are bool?, so null stays distinct from false; readers have to choose how to treat
    /// null, for example by testing == true.
    /// </summary>
    private bool? swrateazioneinail;
    public bool? swRateazioneInail
    {
        get { return swrateazioneinail; }
        set
        {
            swrateazioneinail = value;
            OnPropertyChanged(propertyName: "swRateazioneInail");
        }
    }
    private bool? swconfermarateazioneinail;
    public bool? swConfermaRateazioneInail
    {
        get { return swconfermarateazioneinail; }
        set
        {
            swconfermarateazioneinail = value;
            OnPropertyChanged(propertyName: "swConfermaRateazioneInail");
        }
    }
    private bool? swrequisitil2962006;
    public bool? swRequisitiL2962006
    {
        get { return swrequisitil2962006; }
        set
        {
            swrequisitil2962006 = value;
            OnPropertyChanged(propertyName: "swRequisitiL2962006");
        }
    }
    private bool? swdelegainailseparata;
    public bool? swDelegaInailSeparata
    {
        get { return swdelegainailseparata; }
        set
        {
            swdelegainailseparata = value;
            OnPropertyChanged(propertyName: "swDelegaInailSeparata");
        }
    }
    private bool? swesclusioneinail;
    public bool? swEsclusioneInail
    {
        get { return swesclusioneinail; }
        set
        {
            swesclusioneinail = value;
            OnPropertyChanged(propertyName: "swEsclusioneInail");
        }
    }
}
