/*
 * Represents a structure record as a small set of observable properties, a few integer codes and
 * ids plus two strings. Each setter stores its value and then calls OnPropertyChanged from
 * ZENRELORModel with the property name. The namespace is file-scoped, so everything after it
 * belongs to GestionePuntiAddebito.Model.
 */
using System.Windows;
using Libreria;

namespace GestionePuntiAddebito.Model;

/// <summary>
/// No setter validates or derives anything. The int fields start at 0 and the strings at null until
/// assigned.
/// </summary>
public class Strutturericettive : ZENRELORModel
{
    private int id;
    private string descrizione;
    private int codiceazienda;
    private int codiceattivita;
    private int idattivita;
    private string tipostampacorrispettivi;

    /// <summary>
    /// SuppressMessage affects only code analyzers and does not change run-time behaviour.
    /// </summary>
    [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]
    public int Id
    {
        get
        {
            return this.id;
        }

        set
        {
            this.id = value;
            this.OnPropertyChanged("Id");
        }
    }

    [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]
    public string Descrizione
    {
        get
        {
            return this.descrizione;
        }

        set
        {
            this.descrizione = value;
            this.OnPropertyChanged("Descrizione");
        }
    }

    /// <summary>
    /// CodiceAzienda, CodiceAttivita and IdAttivita are three separate integers, and nothing here
    /// keeps them consistent with each other.
    /// </summary>
    [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]
    public int CodiceAzienda
    {
        get
        {
            return this.codiceazienda;
        }

        set
        {
            this.codiceazienda = value;
            this.OnPropertyChanged("CodiceAzienda");
        }
    }

    [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]
    public int CodiceAttivita
    {
        get
        {
            return this.codiceattivita;
        }

        set
        {
            this.codiceattivita = value;
            this.OnPropertyChanged("CodiceAttivita");
        }
    }

    [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]
    public int IdAttivita
    {
        get
        {
            return this.idattivita;
        }

        set
        {
            this.idattivita = value;
            this.OnPropertyChanged("IdAttivita");
        }
    }

    /// <summary>
    /// Free text: any string, including null or empty, is stored as given, so callers that choose
    /// behaviour from it must handle unknown values.
    /// </summary>
    [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]
    public string TipoStampaCorrispettivi
    {
        get
        {
            return this.tipostampacorrispettivi;
        }

        set
        {
            this.tipostampacorrispettivi = value;
            this.OnPropertyChanged("TipoStampaCorrispettivi");
        }
    }
}
