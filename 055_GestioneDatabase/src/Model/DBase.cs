/*
 * Holds a database's numeric Id and description; TabelleDB refers to it.
 */
namespace GestioneDatabase.Model
{
    public class DBase
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }
}
