/*
 * Describes a database table by name, description and notes, with a byte IdDbase and a nullable
 * obsolete flag.
 */
namespace Libreria.Model
{
    public class tabelledb
    {
        public int Id { get; set; }
        public string Nome { get; set; }
        public string Descrizione { get; set; }
        public string Annotazioni { get; set; }
        public byte IdDbase { get; set; }
        public bool? swObsoleto { get; set; }

    }
}
