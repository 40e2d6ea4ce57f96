/*
 * Lists a financial office with a code, an alternate code, a type and a name. Its activation and
 * suppression dates are nullable, so either date may be absent.
 */
using System;

namespace Libreria.Model
{
    public class ufficifinanziari
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string CodiceBis { get; set; }
        public string Tipo { get; set; }
        public string Denominazione { get; set; }
        public Nullable<System.DateTime> DataAttivazione { get; set; }
        public Nullable<System.DateTime> DataSoppressione { get; set; }
    }
}
