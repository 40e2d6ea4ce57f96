namespace Formulario.Model
{
    /// <summary>
    /// An employee has no Id of bridator own here. It is identified by IdAnagrafica and
    /// IdRapportoLavoroVarianti together with Progressivo.
    /// </summary>
    public class Dipendenti : Libreria.ZENRELORModel
    {
        public int IdAnagrafica { get; set; }

        public int IdRapportoLavoroVarianti { get; set; }

        public int Progressivo { get; set; }

        public string Nominativo { get; set; }
    }
}
