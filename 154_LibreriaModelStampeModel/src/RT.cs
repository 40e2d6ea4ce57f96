/*
 * Plain holder of device and job settings with no logic. The port is a string, and RTNumeroCopie
 * and RTswPausaCopiaInterna are nullable, so null means unset, unlike Sezionale, which defaults to
 * zero.
 */
using System;

namespace LibreriaModelStampe.Model
{
    public class RT
    {
        public string RTTipo { get; set; }
        public string RTModello { get; set; }
        public string RTIndirizzoIP { get; set; }
        public string RTPorta { get; set; }
        public int? RTNumeroCopie { get; set; }
        public string RTMatricola { get; set; }
        public bool? RTswPausaCopiaInterna { get; set; }
        public string Lotteria { get; set; }
        public bool swPDF { get; set; }
        public bool swCopiaCortesia { get; set; }
        public DateTime DataDocumento { get; set; }
        public int Sezionale { get; set; }

    }
}
