/*
 * Bundles four collections of worker records, of types LAVORATORI_ADDETTI_DISTRIBUZIONE,
 * LAVORATORI_NOTIZIE, LAVORATORI_ASSUNTI_DA_ALTRA_AZIENDA and ELENCO_LAVORATORI_INTERESSATI, and
 * keeps no other state. The constructor creates all four empty, so a new instance never starts
 * with a null list and callers can Add right away. Each setter swaps in another collection without
 * raising any notification, so a handler attached to the old collection's CollectionChanged event
 * stops seeing changes.
 */
using System.Collections.ObjectModel;

namespace AutorizzazioniCIG.Model
{
    public class LAVORATORI_ADDETTI
    {
        private ObservableCollection<LAVORATORI_ADDETTI_DISTRIBUZIONE> lAVORATORI_ADDETTI_DISTRIBUZIONEField;

        private ObservableCollection<LAVORATORI_NOTIZIE> lAVORATORI_NOTIZIEField;

        private ObservableCollection<LAVORATORI_ASSUNTI_DA_ALTRA_AZIENDA> lAVORATORI_ASSUNTI_DA_ALTRA_AZIENDAField;

        private ObservableCollection<ELENCO_LAVORATORI_INTERESSATI> eLENCO_LAVORATORI_INTERESSATIField;
        /// <summary>
        /// When the XML has no matching elements, deserialization leaves these empty collections in
        /// place. Readers can then iterate without a null check, unless a caller has assigned null
        /// through a setter.
        /// </summary>
        public LAVORATORI_ADDETTI()
        {
            eLENCO_LAVORATORI_INTERESSATIField = new ObservableCollection<ELENCO_LAVORATORI_INTERESSATI>();
            lAVORATORI_ASSUNTI_DA_ALTRA_AZIENDAField = new ObservableCollection<LAVORATORI_ASSUNTI_DA_ALTRA_AZIENDA>();
            lAVORATORI_NOTIZIEField = new ObservableCollection<LAVORATORI_NOTIZIE>();
            lAVORATORI_ADDETTI_DISTRIBUZIONEField = new ObservableCollection<LAVORATORI_ADDETTI_DISTRIBUZIONE>();
        }


        public ObservableCollection<LAVORATORI_ADDETTI_DISTRIBUZIONE> LAVORATORI_ADDETTI_DISTRIBUZIONE
        {
            get
            {
                return this.lAVORATORI_ADDETTI_DISTRIBUZIONEField;
            }
            set
            {
                this.lAVORATORI_ADDETTI_DISTRIBUZIONEField = value;

            }
        }

        public ObservableCollection<LAVORATORI_NOTIZIE> LAVORATORI_NOTIZIE
        {
            get
            {
                return this.lAVORATORI_NOTIZIEField;
            }
            set
            {
                this.lAVORATORI_NOTIZIEField = value;

            }
        }

        public ObservableCollection<LAVORATORI_ASSUNTI_DA_ALTRA_AZIENDA> LAVORATORI_ASSUNTI_DA_ALTRA_AZIENDA
        {
            get
            {
                return this.lAVORATORI_ASSUNTI_DA_ALTRA_AZIENDAField;
            }
            set
            {
                this.lAVORATORI_ASSUNTI_DA_ALTRA_AZIENDAField = value;

            }
        }


        public ObservableCollection<ELENCO_LAVORATORI_INTERESSATI> ELENCO_LAVORATORI_INTERESSATI
        {
            get
            {
                return this.eLENCO_LAVORATORI_INTERESSATIField;
            }
            set
            {
                this.eLENCO_LAVORATORI_INTERESSATIField = value;

            }
        }
    }

}
