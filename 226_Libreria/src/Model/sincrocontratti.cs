/*
 * Maps CodiceZENRELOR to CodiceCliente as plain ints, with no navigation properties.
 */
namespace Libreria.Model
{
    public class sincrocontratti
    {
        public int Id { get; set; }
        public int CodiceZENRELOR { get; set; }
        public int CodiceCliente { get; set; }
    }
}
