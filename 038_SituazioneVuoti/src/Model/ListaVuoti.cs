namespace SituazioneVuoti.Model
{
    /// <summary>
    /// Adds no members; exists so the report receives bridator own row type, filled by CopiaProprieta.
    /// </summary>
    public class ListaVuoti : LibreriaMagazzino.Model.EsistenzaVuoti
    {

    }
}
