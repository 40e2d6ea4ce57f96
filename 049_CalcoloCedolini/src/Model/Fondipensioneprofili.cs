#region

using Libreria;

#endregion

// ReSharper disable once CheckNamespace
namespace CalcoloCedolini.Model;

/// <summary>
///     Classe di oggetti i cui dati vengono caricati da tabella "fondipensioneprofili"
/// </summary>
public class Fondipensioneprofili
{
    /// <summary>
    ///     Id
    /// </summary>
    public int Id { get; set; }

    /// <summary>
    ///     Id del fondo  pensione
    /// </summary>
    public int IdFondiPensione { get; set; }

    /// <summary>
    ///     percentuale della quota TFR destinata dal lavoratore al fondo
    /// </summary>
    public decimal? PercentualeTfr { get; set; }

    /// <summary>
    ///     percentuale di contribuzione del fondo a carico del datore di lavoro
    /// </summary>
    public decimal? PercentualeAzienda { get; set; }

    /// <summary>
    ///     percentuale a carico del dipendente
    /// </summary>
    public decimal? PercentualeDipendente { get; set; }

    /// <summary>
    ///     importo fisso (euro) a carico del datore di lavoro
    /// </summary>
    public decimal? ImportoAzienda { get; set; }

    /// <summary>
    ///     importo fisso (euro) a carico del dipendente
    /// </summary>
    public decimal? ImportoDipendente { get; set; }

    /// <summary>
    ///     indica se i contributi sono da versare anche sulle mensilità aggiuntive. true=esclude mensilità aggiuntive false o
    ///     vuoto=non le esclude
    /// </summary>
    public bool? swEsclusioneMensAggiuntive { get; set; }

    /// <summary>
    ///     Massimale previsto per la retribuzione del lavoratore ai fini del calcolo del contributo per la previdenza
    ///     complementare (importo)
    /// </summary>
    public decimal? MassimaleMensile { get; set; }

    /// <summary>
    ///     Percentuale solidarietà
    /// </summary>
    public decimal? PercentualeSolidarieta { get; set; }

    /// <summary>
    ///     1 aliq. utilizzata per il calcolo del versamento a carico della società
    ///     PercentualeAzienda+Solidarieta costituisce la percentuale di contribuzione del fondo a carico del datore di lavoro
    ///     2 solo alaliq. a carico del fondo
    ///     3 sull'aliq. utilizzata calcola il versamento della persentuale a carico del lavoratore
    ///     4 sula base dell'imponibile fiscale
    ///     5 non usato
    ///     6 usa gli importi fissi
    /// </summary>
    public byte? BaseCalcoloAzienda { get; set; }

    /// <summary>
    ///     1 aliq. utilizzata per il calcolo del versamento a carico del dipendente
    ///     PercentualeDipendente costituisce la percentuale di contribuzione del fondo a carico del dipendente
    ///     2 solo alaliq. a carico del fondo
    ///     3 sull'aliq. utilizzata calcola il versamento della persentuale a carico del lavoratore
    ///     4 sula base dell'imponibile fiscale
    ///     5 non usato
    ///     6 usa gli importi fissi
    /// </summary>
    public byte? BaseCalcoloDipendente { get; set; }

    /// <summary>
    ///     Descrizione del profilo
    /// </summary>
    public string Descrizione { get; set; }

    /// <summary>
    ///     Indica se i contributi sono da riproporzionare per il parttime. true=riproporziona false o
    ///     vuoto=non riproporziona
    /// </summary>
    public bool? swRiproporzionamentoPartTime { get; set; }

    /// <summary>
    ///     Importo una tantum da versare una sola volta all'inizio dell'attività
    /// </summary>
    public decimal? ImportoIscrizione { get; set; }

    /// <summary>
    ///     Importo una tantum da trattenere solo la prima volta al lavoratore
    /// </summary>
    public decimal? ImportoIscrizioneDipendente { get; set; }
}
