/*
 * Describes one column of a table definition, with its position, name, type key, length and flags
 * such as Isnull, Pk, Auto, ToUpper and RiempiConZeri; it has no navigation properties.
 */
namespace Libreria.Model
{
    using System;

    public class campi
    {
        public int Id { get; set; }
        public int IdTabelle { get; set; }
        public short Progressivo { get; set; }
        public string Nome { get; set; }
        public int IdTipiCampo { get; set; }
        /// <summary>
        /// Lunghezza is a string, not a number, so any length arithmetic must parse it first.
        /// </summary>
        public string Lunghezza { get; set; }
        public Nullable<bool> Isnull { get; set; }
        public Nullable<bool> Pk { get; set; }
        public Nullable<bool> Auto { get; set; }
        /// <summary>
        /// Fk and NomeFk hold foreign-key information as plain text rather than as typed links.
        /// </summary>
        public string Fk { get; set; }
        public string Annotazioni { get; set; }
        public Nullable<bool> ToUpper { get; set; }
        public Nullable<bool> RiempiConZeri { get; set; }
        public string NomeFk { get; set; }
        public Nullable<bool> swObsoleto { get; set; }
    }
}
