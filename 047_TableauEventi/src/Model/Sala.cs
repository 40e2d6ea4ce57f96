namespace TableauEventi.Model
{
    /// <summary>
    /// Hall record with bridator resource and type colours.
    /// </summary>
    public class Sala
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string ColoreRisorsa { get; internal set; }
        public string ColoreTipologia { get; internal set; }
    }
}
