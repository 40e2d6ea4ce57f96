namespace Libreria
{
    /// <summary>
    /// Numeri che i programmi danno per nome: TipiTabelle sono gli Id (IdTipiTabelle) delle tabelle
    /// che GestoreTabelle.GetTabelle legge, gli stessi che le altre parti passano come numero.
    /// </summary>
    public static class Enumerators
    {
        public enum TipiTabelle
        {
            /// <summary>Registri IVA (A acquisti, V vendite, C corrispettivi).</summary>
            RegistroIVA = 107,
            /// <summary>Tipi documento della fattura elettronica (TD01...).</summary>
            TipoDocumento2 = 138
        }
    }

    /// <summary>
    /// Moduli dell'utente (InfoGlobali.ModuloUtente), gli stessi numeri del menu: 2 è la contabilità.
    /// </summary>
    public static class Moduli
    {
        public const short Contabilita = 2;
    }

    /// <summary>
    /// Moduli della licenza (moduliattivi.IdModulo) che Varie.controlloattivazionemodulo controlla:
    /// 79 è la gestione di taglie e colori, lo stesso numero che articoli e movimenti controllano.
    /// </summary>
    public enum Abilitazione
    {
        GestioneColori = 79
    }

    /// <summary>
    /// Tipi degli enti dell'azienda (aziendeenti.TipoEnte): 9336 è la cassa edile, lo stesso numero
    /// che il calcolo mensile dei cedolini usa per l'ente edile.
    /// </summary>
    public enum TipiEnti
    {
        Casse = 9336
    }

    /// <summary>
    /// Moduli dell'utente (InfoGlobali.ModuloUtente): 13 è il modulo semplificato, contabilità con
    /// magazzino in un modulo solo.
    /// </summary>
    public enum TipoModulo
    {
        ModuloSemlicficato = 13
    }

    /// <summary>
    /// Moduli di attivazione (moduliattivi.IdModulo) che Varie.controlloattivazionemodulo verifica:
    /// 6 l'hotel, 73 le accise (UTF), 74 il SIAN, gli stessi numeri che le altre parti passano.
    /// </summary>
    public static class Enumeratore
    {
        public enum TipoModulo
        {
            HTL = 6,
            UtfZENRELOR = 73,
            DepositoSian = 74
        }
    }
}

namespace Libreria
{
    /// <summary>
    /// Cariche sociali (aziendecarichprinevani.Carica) di chi rappresenta l'azienda: gli stessi
    /// numeri che le altre parti cercano per il rappresentante (1, 2, 3, 7, 13).
    /// </summary>
    public enum TipiCarica
    {
        Titolare = 1,
        RappresentanteLegale = 2,
        Amministratore = 3,
        LiquidatorePersonaFisica = 7,
        CuratoreFallimentarePersonaFisica = 13
    }
}
