using Libreria;

namespace SchedaArticolo.Model
{
    /// <summary>
    /// A depot row; bridator description is printed in the report header after "Deposito".
    /// </summary>
    public class Deposito
    {
        public int Id { get; set; }

        public string Codice { get; set; }

        public string Descrizione { get; set; }
    }
}
