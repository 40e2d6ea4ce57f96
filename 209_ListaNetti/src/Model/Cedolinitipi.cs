/*
 * Payslip type record whose setters store the value and then call OnPropertyChanged with the
 * property's name. Each of three periods is held in one int packed as year * 100 + month. Each
 * period is exposed whole and through MM and AA views that read and rewrite their part of that
 * same field. Each view keeps the other part, so they can be set in either order.
 */
namespace ListaNetti.Model;

using Libreria;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

public class Cedolinitipi:ZENRELORModel
{    
    /// <summary>
    /// Assigns through the Tipo setter, so a new instance already holds "O" and has called
    /// OnPropertyChanged once.
    /// </summary>
    public Cedolinitipi()
    {
        Tipo = "O";
    }
    int id;
    public int Id
    {
        get { return id; }
        set { id = value; OnPropertyChanged(nameof(Id)); }
    }

    string descrizione;
    public string Descrizione
    {
        get { return descrizione; }
        set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); }
    }

    int mesecompetenza;
    public int MeseCompetenza
    {
        get { return mesecompetenza; }
        set { mesecompetenza = value; OnPropertyChanged(nameof(MeseCompetenza)); }
    }    

    /// <summary>
    /// Reads the month as the last two digits, so 202403 gives 3. Setting 7 on 202403 keeps year
    /// 2024 and stores 202407. The setter notifies only MMCompetenza, not MeseCompetenza. It checks
    /// no range, so a value of 100 or more carries into the year.
    /// </summary>
    public int MMCompetenza
    {
        get { return mesecompetenza % 100; }
        set
        {
            mesecompetenza = (AACompetenza * 100) + value;
            OnPropertyChanged(nameof(MMCompetenza));
        }
    }
    /// <summary>
    /// Integer division yields the year, so 202403 gives 2024; setting 2025 keeps month 3 and
    /// stores 202503.
    /// </summary>
    public int AACompetenza
    {
        get { return mesecompetenza / 100; }
        set
        {
            mesecompetenza = (value * 100) + mesecompetenza % 100;
            OnPropertyChanged(nameof(AACompetenza));
        }
    }

    int mesefiscale;
    public int MeseFiscale
    {
        get { return mesefiscale; }
        set { mesefiscale = value; OnPropertyChanged(nameof(MeseFiscale)); }
    }

    /// <summary>
    /// Same packing as MMCompetenza, applied to mesefiscale.
    /// </summary>
    public int MMFiscale
    {
        get { return mesefiscale % 100; }
        set
        {
            mesefiscale = (AAFiscale * 100) + value;
            OnPropertyChanged(nameof(MMFiscale));
        }
    }
    public int AAFiscale
    {
        get { return mesefiscale / 100; }
        set
        {
            mesefiscale = (value * 100) + mesefiscale % 100;
            OnPropertyChanged(nameof(AAFiscale));
        }
    }

    int mesecertificazione;
    public int MeseCertificazione
    {
        get { return mesecertificazione; }
        set { mesecertificazione = value; OnPropertyChanged(nameof(MeseCertificazione)); }
    }
    /// <summary>
    /// Same packing again, applied to mesecertificazione.
    /// </summary>
    public int MMCertificazione
    {
        get { return mesecertificazione % 100; }
        set
        {
            mesecertificazione = (AACertificazione * 100) + value;
            OnPropertyChanged(nameof(MMCertificazione));
        }
    }
    public int AACertificazione
    {
        get { return mesecertificazione / 100; }
        set
        {
            mesecertificazione = (value * 100) + mesecertificazione % 100;
            OnPropertyChanged(nameof(AACertificazione));
        }
    }
    bool? swaddizionali;
    public bool? swAddizionali
    {
        get { return swaddizionali; }
        set { swaddizionali = value; OnPropertyChanged(nameof(swAddizionali)); }
    }
    bool? swratei;
    public bool? swRatei
    {
        get { return swratei; }
        set { swratei = value; OnPropertyChanged(nameof(swRatei)); }
    }
    string tipo;
    public string Tipo
    {
        get { return tipo; }
        set { tipo = value; OnPropertyChanged(nameof(Tipo)); }
    }    
}
