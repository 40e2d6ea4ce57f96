/*
 * Bindable studio record. Each setter stores its value and raises OnPropertyChanged with its own
 * property name. ChiusureAnnualiVVM lists these records as filter choices and puts an extra entry
 * at the top with a null Id and the label "Tutti". When companies are loaded, that entry's Id is
 * passed to the provider as it is.
 */
using Libreria;
using System;

namespace ChiusureAnnuali.Model
{
    public class Studio : ZENRELORModel
    {
        /// <summary>
        /// Nullable so that the "Tutti" entry built by the view-model can carry no id.
        /// </summary>
        private int? id;
        private int idanagrafica;
        private string codicefiscale;
        private string ragionprinevane;
        private string iban;
        private string numeroautorizzazionelul;
        private DateTime? dataautorizzazionelul;
        private int? sedeautorizzazionelul;
        private bool? swstampastudiolul;


        #region PROPRIETA'

        /// <summary>
        /// CaricaAziende passes this value straight to the provider, so for the "Tutti" choice the
        /// provider receives null.
        /// </summary>
        public int? Id
        {
            get { return id; }
            set
            {
                id = value;
                // The string must match the property name exactly, or bound views miss the update.
                // The same holds for every setter in this class.
                OnPropertyChanged("Id");
            }
        }


        public int IdAnagrafica
        {
            get { return idanagrafica; }
            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }

        public string CodiceFiscale
        {
            get { return codicefiscale; }
            set
            {
                codicefiscale = value;
                OnPropertyChanged("CodiceFiscale");
            }
        }

        /// <summary>
        /// For the entry added by the view-model this holds "Tutti", which is the label shown for
        /// the all-studios choice.
        /// </summary>
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }


        public string Iban
        {
            get { return iban; }
            set
            {
                iban = value;
                OnPropertyChanged("Iban");
            }
        }

        public string NumeroAutorizzazioneLul
        {
            get { return numeroautorizzazionelul; }
            set
            {
                numeroautorizzazionelul = value;
                OnPropertyChanged("NumeroAutorizzazioneLul");
            }
        }


        public DateTime? DataAutorizzazioneLul
        {
            get { return dataautorizzazionelul; }
            set
            {
                dataautorizzazionelul = value;
                OnPropertyChanged("DataAutorizzazioneLul");
            }
        }

        public int? SedeAutorizzazioneLul
        {
            get { return sedeautorizzazionelul; }
            set
            {
                sedeautorizzazionelul = value;
                OnPropertyChanged("SedeAutorizzazioneLul");
            }
        }


        /// <summary>
        /// Nullable flag: null, false and true stay three distinct values for bindings.
        /// </summary>
        public bool? swStampaStudioLul
        {
            get { return swstampastudiolul; }
            set
            {
                swstampastudiolul = value;
                OnPropertyChanged("swStampaStudioLul");
            }
        }


        #endregion
    }
}
