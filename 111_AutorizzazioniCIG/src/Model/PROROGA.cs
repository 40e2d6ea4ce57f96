/*
 * Wraps one optional string, MOTIVI_RICHIESTA_OLTRE_13_SETTIMANE, for XmlSerializer. A null value
 * writes no element, and neither length nor content is checked.
 */
using System.Xml.Serialization;
using System.Xml.Serialization;

namespace AutorizzazioniCIG.Model
{
    public class PROROGA
    {
        private string mOTIVI_RICHIESTA_OLTRE_13_SETTIMANEField;

        public string MOTIVI_RICHIESTA_OLTRE_13_SETTIMANE
        {
            get
            {
                return this.mOTIVI_RICHIESTA_OLTRE_13_SETTIMANEField;
            }
            set
            {
                this.mOTIVI_RICHIESTA_OLTRE_13_SETTIMANEField = value;
            }
        }
    }
}
