/*
 * Customer record with licence, seat count, activation and serial strings, phone numbers and a
 * list of Moduli entries.
 */
namespace LibreriaWeb
{
    public class Cliente
    {
        /// <summary>
        /// Byte fields here and on the next lines limit these values to 0 through 255.
        /// </summary>
        public byte IdCliente { get; set; }
        public string? RagionprineVane { get; set; }
        public int LicenzaUso { get; set; }
        public byte NrPostazioni { get; set; }
        public string? Attivazione { get; set; }
        public string? Seriale { get; set; }
        public string? NumeriTelefono { get; set; }

        /// <summary>
        /// Declared non-nullable yet given no initializer or constructor, so it holds null until
        /// assigned.
        /// </summary>
        public List<Moduli> ListaModuli { get; set; }
    }
}
