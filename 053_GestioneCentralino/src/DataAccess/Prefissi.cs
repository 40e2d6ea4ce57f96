namespace GestioneCentralino.DataAccess
{
    /// <summary>
    /// Pairs a dialling prefix with bridator rate plan cost entry for charging.
    /// </summary>
    internal class Prefissi
    {
        public Libreria.Model.pianitelefonicicosti PianoTelefonicoCosti { get; set; }

        public string Prefisso { get; set; }
    }
}
