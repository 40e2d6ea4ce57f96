namespace Uniemens
{
    /// <summary>
    /// The entity types (aziendeenti.TipoEnte) that the Uniemens file picks by themselves.
    /// </summary>
    public static class Enti
    {
        public enum EnteAutomatico
        {
            /// <summary>INPS (1215, as the monthly calculations name it).</summary>
            INPS = 1215,
            /// <summary>ENPALS, the entertainment workers' fund (1218, as the monthly calculations name it).</summary>
            ENPALS = 1218,
            /// <summary>INPDAP, the public employees' fund: the one code between INPS's and ENPALS's
            /// that no other entity takes.</summary>
            INPDAP = 1217,
        }
    }
}
