#region

using Libreria;

#endregion

// ReSharper disable once CheckNamespace

namespace CalcoloCedolini.Model;

/// <summary>
///     Classe di oggetti i cui dati vengono caricati da tabella "sindacatiprofili"
/// </summary>
public class Sindacatiprofili : ZENRELORModel
{
    private int id;
    private int idsindacato;
    private string descrizione;
    /// <summary>
    /// The meaning of Valore depends on this code: a percentage for 1, euro for 2, hours per
    /// employee for 3, and nothing applied for 0. No range check restricts the value to 0–3.
    /// </summary>
    private int tipocalcolo;
    private decimal valore;
    private bool? swforzamensilitaaggiuntive;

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
    ///     id del sindacato
    /// </summary>
    public int IdSindacato
    {
        get => idsindacato;
        set
        {
            idsindacato = value;
            OnPropertyChanged("IdSindacato");
        }
    }

    /// <summary>
    ///     Descrizione del profilo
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
    ///     0  : non applicato
    ///     1  : percentuale
    ///     2  : euro
    ///     3  : ore per dipendente
    /// </summary>
    public int TipoCalcolo
    {
        get => tipocalcolo;
        set
        {
            tipocalcolo = value;
            OnPropertyChanged("TipoCalcolo");
        }
    }

    /// <summary>
    ///     Valore del profilo
    /// </summary>
    [CifreIntere(3)]
    [CifreDecimali(2)]
    public decimal Valore
    {
        get => valore;
        set
        {
            valore = value;
            OnPropertyChanged("Valore");
        }
    }

    /// <summary>
    ///     Forza l'applicazione dei contributi sindacali anche alle mensilità aggiuntive
    /// </summary>
    public bool? swForzaMensilitaAggiuntive
    {
        get => swforzamensilitaaggiuntive;
        set
        {
            swforzamensilitaaggiuntive = value;
            // The notification name keeps the lowercase "sw" prefix of the property name and must
            // match it exactly.
            OnPropertyChanged("swForzaMensilitaAggiuntive");
        }
    }
}
