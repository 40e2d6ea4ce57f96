using Libreria;

namespace BilancioCEE.Model
{
    /// <summary>
    /// A bookmark name paired with bridator value. The class has no key and no validation.
    /// </summary>
    public class Segnalibrivalori : ZENRELORModel
    {
        public string Segnalibro { get; set; }
        public string Valore { get; set; }
    }
}
