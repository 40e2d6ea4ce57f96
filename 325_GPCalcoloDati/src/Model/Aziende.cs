using Libreria;

namespace GPCalcoloDati.Model
{
    /// <summary>
    /// Company record; it inherits change notification from ZENRELORModel, but these
    /// auto-properties do not raise it.
    /// </summary>
    public class Aziende : ZENRELORModel
    {
        public int Id { get; set; }
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
    }
}
