namespace Libreria.GestioneTabelle
{
    /// <summary>
    /// Id (IdTipiTabelle) delle tabelle che i programmi chiamano per nome (TipoTabella.X, o
    /// Tabelle.TipoTab.X), come li leggono le altre parti con GetTabelle(id). Dove nessun
    /// programma dà l'id di una tabella il valore è 0, che non legge righe finché l'id non viene
    /// impostato.
    /// </summary>
    public abstract class TipoTabella
    {
        public const int TipiIndirizzi = 8;
        public const int Causali770 = 45;
        public const int TipoContratto = 50;
        public const int TipiDocumento = 73;
        public const int UfficioDogane = 119;
        public const int RegimeFiscalePerFE = 135;
        public const int TipoCassa770 = 136;
        public const int SceltaTFR = 0;
        public const int DocumentiC = 0;
        public const int Questura = 0;
        public const int MotiviPermessoSoggiorno = 0;
        public const int CCNLANPAL = 0;
    }
}
