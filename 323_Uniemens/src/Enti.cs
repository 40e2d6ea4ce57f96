using Libreria.GestioneTabelle;

namespace Uniemens
{
    /// <summary>
    /// The entity types (aziendeenti.TipoEnte, an Id of the entity-types table 24) that the
    /// Uniemens file picks by themselves.
    /// </summary>
    public static class Enti
    {
        public static class EnteAutomatico
        {
            private static readonly Lazy<int> inpdap = new Lazy<int>(() =>
                GestoreTabelle.GetTabelle(24).FirstOrDefault(z => string.Equals(z.Codice?.Trim(), "INPDAP", StringComparison.OrdinalIgnoreCase)
                    || (z.Descrizione ?? string.Empty).Contains("INPDAP", StringComparison.OrdinalIgnoreCase))?.Id ?? 0);

            /// <summary>
            /// The public employees' fund: the row of the entity-types table named INPDAP (0, so
            /// no entity, when the table has none). Read once.
            /// </summary>
            public static int INPDAP => inpdap.Value;
        }
    }
}
