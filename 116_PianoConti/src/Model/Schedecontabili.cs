/*
 * Defines the bindable model for an accounting card, the record that "S" rows of the chart of
 * accounts point to through IdSchedeContabili. Setters store the value and raise OnPropertyChanged
 * with the property name. The IDataErrorInfo indexer requires a non-zero Codice and a non-empty
 * Descrizione for every card, with no exemption by type.
 */
using System.ComponentModel;
using Libreria;


namespace PianoConti.Model
{
    /// <summary>
    /// LeggiSchedeContabili fills these from schedecontabili entities, and AggiornaSottoconto
    /// writes them back. GetPianoConti also copies one into the SchedaContabile of each "S" row.
    /// </summary>
    public class Schedecontabili : ZENRELORModel, IDataErrorInfo 
    {

        int id;

        public int Id
        {
            get { return id; }
            set 
            { 
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// This is the sort key in LeggiSchedeContabili and the code shown on linked "S" rows.
        /// </summary>
        int codice;
        [CifreIntere(6)]
        public int Codice
        {
            get { return codice; }
            set 
            { 
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        string descrizione;
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set 
            { 
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// When a non-empty tipo is given, LeggiSchedeContabili keeps only the cards whose value
        /// matches it exactly.
        /// </summary>
        string tipo;
        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }
            set 
            { 
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        string natura;
        [LunghezzaMax(1)]
        public string Natura
        {
            get { return natura; }
            set 
            { 
                natura = value;
                OnPropertyChanged("Natura");
            }
        }

        string controllosaldo;
        [LunghezzaMax(1)]
        public string ControlloSaldo
        {
            get { return controllosaldo; }
            set 
            { 
                controllosaldo = value;
                OnPropertyChanged("ControlloSaldo");
            }
        }

        int? costoindeducibile;
        public int? CostoIndeducibile
        {
            get { return costoindeducibile; }
            set
            {
                costoindeducibile = value;
                OnPropertyChanged("CostoIndeducibile");
            }
        }

        int? costoricavoeffettivo;
        public int? CostoRicavoEffettivo
        {
            get { return costoricavoeffettivo; }
            set
            {
                costoricavoeffettivo = value;
                OnPropertyChanged("CostoRicavoEffettivo");
            }
        }
        bool? swcentrocosto;
        public bool? swCentroCosto
        {
            get { return swcentrocosto; }
            set
            {
                swcentrocosto = value;
                OnPropertyChanged("swCentroCosto");
            }
        }
        bool? incassocartacreditobancomat;
        public bool? IncassoCartaCreditoBancomat
        {
            get { return incassocartacreditobancomat; }
            set
            {
                incassocartacreditobancomat = value;
                OnPropertyChanged("IncassoCartaCreditoBancomat");
            }
        }
        bool? precaricato;
        public bool? Precaricato
        {
            get { return precaricato; }
            set
            {
                precaricato = value;
                OnPropertyChanged("Precaricato");
            }
        }

        /// <summary>
        /// Only the indexer reports errors; there is no card-level message.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }


    

        public string this[string columnName]
        {
            get
            {
                // Both checks run on every call, so IsValid describes the whole card. With Codice
                // 0 and an empty Descrizione, asking for "Codice" or for "Descrizione" returns the
                // message and leaves IsValid false. With Codice 12 and Descrizione "Cassa", every
                // call returns null and leaves IsValid true.
                IsValid = true;
                string mess = "Campo obbligatorio";

                string rit = null;

                //CAmpi obbligatori
                if (Codice==0)
                {
                    IsValid = false;
                    if (columnName == "Codice") rit= mess;
                }
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") rit = mess;
                }

                return rit;
               

            }

        }


    }
}
