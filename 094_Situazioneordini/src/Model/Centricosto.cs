/*
 * A plain row of an id and its description, nothing more.
 */
namespace Situazioneordini.Model
{
    public class Centricosto
    {
        public int Id { get; set; }

        public string Descrizione { get; set; }
    }
}
