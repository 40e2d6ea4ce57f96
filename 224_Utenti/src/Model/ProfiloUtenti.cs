/*
 * Holds one user profile: a numeric Id and its description.
 */
namespace Utenti.Model
{
    public class ProfiloUtenti
    {
        public short Id { get; set; }

        public string Descrizione { get; set; }
    }
}
