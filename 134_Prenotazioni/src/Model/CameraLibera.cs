namespace Prenotazioni.Model
{
    /// <summary>
    /// Free room row with bridator type and commitment code as text.
    /// </summary>
    public class CameraLibera
    {
        public string Camera { get; set; }
        public string Tipologia { get; set; }
        public string Impegno { get; set; }
    }
}
