using Libreria;

namespace AcquisizioneTimbrature.Model
{
    /// <summary>
    /// Company lookup without change notification, so edits to bridator properties do not refresh bound
    /// views.
    /// </summary>
    public class Aziende: ZENRELORModel
    {
        public int Id {  get; set; }
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
    }
}
