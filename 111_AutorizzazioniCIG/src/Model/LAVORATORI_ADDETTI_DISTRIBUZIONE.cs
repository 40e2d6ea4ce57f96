/*
 * Holds a MANSIONE_REPARTO string, an optional PROGRESSIVO and a list of
 * LAVORATORI_ADDETTI_DISTRIBUZIONE_DETTAGLIO rows that the constructor creates empty. PROGRESSIVO
 * is exported only while PROGRESSIVOSpecified is true.
 */
using System.Collections.ObjectModel;
using System.Xml.Serialization;

namespace AutorizzazioniCIG.Model
{
    public class LAVORATORI_ADDETTI_DISTRIBUZIONE
    {
        /// <summary>
        /// Unlike PROGRESSIVO in the other record types here, this one is optional: with its flag
        /// false, a value such as 3 is not written.
        /// </summary>
        private int pROGRESSIVOField;

        private bool pROGRESSIVOFieldSpecified;

        /// <summary>
        /// XmlSerializer leaves out a null MANSIONE_REPARTO, and nothing here requires it to be
        /// set.
        /// </summary>
        private string mANSIONE_REPARTOField;

        private ObservableCollection<LAVORATORI_ADDETTI_DISTRIBUZIONE_DETTAGLIO> lAVORATORI_ADDETTI_DISTRIBUZIONE_DETTAGLIOField;


        public LAVORATORI_ADDETTI_DISTRIBUZIONE()
        {
            lAVORATORI_ADDETTI_DISTRIBUZIONE_DETTAGLIOField = new ObservableCollection<LAVORATORI_ADDETTI_DISTRIBUZIONE_DETTAGLIO>();
        }

        public int PROGRESSIVO
        {
            get
            {
                return this.pROGRESSIVOField;
            }
            set
            {
                this.pROGRESSIVOField = value;

            }
        }

        [XmlIgnore]
        public bool PROGRESSIVOSpecified
        {
            get
            {
                return this.pROGRESSIVOFieldSpecified;
            }
            set
            {
                this.pROGRESSIVOFieldSpecified = value;

            }
        }

        public string MANSIONE_REPARTO
        {
            get
            {
                return this.mANSIONE_REPARTOField;
            }
            set
            {
                this.mANSIONE_REPARTOField = value;

            }
        }

        public ObservableCollection<LAVORATORI_ADDETTI_DISTRIBUZIONE_DETTAGLIO> LAVORATORI_ADDETTI_DISTRIBUZIONE_DETTAGLIO
        {
            get
            {
                return this.lAVORATORI_ADDETTI_DISTRIBUZIONE_DETTAGLIOField;
            }
            set
            {
                this.lAVORATORI_ADDETTI_DISTRIBUZIONE_DETTAGLIOField = value;

            }
        }
    }
}
