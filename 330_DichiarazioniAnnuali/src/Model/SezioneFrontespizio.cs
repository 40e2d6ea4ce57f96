using Libreria;

namespace DichiarazioniAnnuali.Model
{
    /// <summary>
    /// Id and Descrizione raise no change notice despite the ZENRELORModel base, so bindings see only
    /// the values present when first read.
    /// </summary>
    public class SezioneFrontespizio : ZENRELORModel
    {
        private short id;
        public short Id
        { 
            get
            {
                return id;
            }
            set
            {
                id = value;
            }
        }
        
        private string descrizione;
        public string Descrizione
        { 
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
            }
        }
    }
}
