/*
 * Holds one record copied from the ufficifinanziari table: an identifier, two codes, a type, a
 * name, and nullable activation and suppression dates.
 */
using System;

namespace Ufficiiva.Model
{
    public class Ufficifinanziari
    {
        public Ufficifinanziari()
        {
        }
        public int Id { get; set; }
        public string Codice { get; set; }
        public string CodiceBis { get; set; }
        public string Tipo { get; set; }
        public string Denominazione { get; set; }
        public DateTime? DataAttivazione { get; set; }
        public DateTime? DataSoppressione { get; set; }
    }
}
