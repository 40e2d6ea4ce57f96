/*
 * Models a mapping record that pairs a code and a description with twelve nullable integer Conto
 * references. Each setter stores its value and notifies by property name through ZENRELORModel.
 * The IDataErrorInfo indexer requires only Codice and Descrizione. A record with every Conto field
 * null still passes, and IsValid is rewritten for the whole record on each lookup.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace Primanota.Model
{
    public class Cespitiraccordi : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private string codice;
        private string descrizione;
        /// <summary>
        /// Each Conto field is int?, so null ("not set") is distinct from 0; validation never reads
        /// any of them.
        /// </summary>
        private int? contoacquistobene;
        private int? contocostoammortamentoordinario;
        private int? contocostoammortamentoanticipato;
        private int? contorivalutazione;
        private int? contosvalutazione;
        private int? contoplusvalenzareinvestita;
        private int? contospeseincrementative;
        private int? contofondoammortamentoordinario;
        private int? contofondoammortamentoanticipato;
        private int? contofondoammortamentonondeducibile;
        private int? contominusvalenze;
        private int? contoplusvalenze;

        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        /// <summary>
        /// Declared with ten characters; the indexer checks presence, not length.
        /// </summary>
        [LunghezzaMax(10)]
        public string Codice { get { return codice; } set { codice = value; OnPropertyChanged("Codice"); } }
        /// <summary>
        /// Declared with one hundred characters and required by the indexer.
        /// </summary>
        [LunghezzaMax(100)]
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        /// <summary>
        /// The Conto properties differ only in name; each one raises just its own notification and
        /// affects no other property.
        /// </summary>
        public int? ContoAcquistoBene { get { return contoacquistobene; } set { contoacquistobene = value; OnPropertyChanged("ContoAcquistoBene"); } }
        public int? ContoCostoAmmortamentoOrdinario { get { return contocostoammortamentoordinario; } set { contocostoammortamentoordinario = value; OnPropertyChanged("ContoCostoAmmortamentoOrdinario"); } }
        public int? ContoCostoAmmortamentoAnticipato { get { return contocostoammortamentoanticipato; } set { contocostoammortamentoanticipato = value; OnPropertyChanged("ContoCostoAmmortamentoAnticipato"); } }
        public int? ContoRivalutazione { get { return contorivalutazione; } set { contorivalutazione = value; OnPropertyChanged("ContoRivalutazione"); } }
        public int? ContoSvalutazione { get { return contosvalutazione; } set { contosvalutazione = value; OnPropertyChanged("ContoSvalutazione"); } }
        public int? ContoPlusvalenzaReinvestita { get { return contoplusvalenzareinvestita; } set { contoplusvalenzareinvestita = value; OnPropertyChanged("ContoPlusvalenzaReinvestita"); } }
        public int? ContoSpeseIncrementative { get { return contospeseincrementative; } set { contospeseincrementative = value; OnPropertyChanged("ContoSpeseIncrementative"); } }
        public int? ContoFondoAmmortamentoOrdinario { get { return contofondoammortamentoordinario; } set { contofondoammortamentoordinario = value; OnPropertyChanged("ContoFondoAmmortamentoOrdinario"); } }
        public int? ContoFondoAmmortamentoAnticipato { get { return contofondoammortamentoanticipato; } set { contofondoammortamentoanticipato = value; OnPropertyChanged("ContoFondoAmmortamentoAnticipato"); } }
        public int? ContoFondoAmmortamentoNonDeducibile { get { return contofondoammortamentonondeducibile; } set { contofondoammortamentonondeducibile = value; OnPropertyChanged("ContoFondoAmmortamentoNonDeducibile"); } }
        public int? ContoMinusvalenze { get { return contominusvalenze; } set { contominusvalenze = value; OnPropertyChanged("ContoMinusvalenze"); } }
        public int? ContoPlusvalenze { get { return contoplusvalenze; } set { contoplusvalenze = value; OnPropertyChanged("ContoPlusvalenze"); } }

        public string Error => null;
        public string this[string columnName]
        {
            get
            {
                // Both checks run on every call. Example: Codice "A" and Descrizione null. Asking
                // for "Codice" returns null with IsValid false; asking for "Descrizione" returns
                // "Campo obbligatorio".
                IsValid = true;
                string errore = "Campo obbligatorio";
                string msg = null;
                // Whitespace-only text counts as filled, because only null and "" fail.
                if (String.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice") { msg = errore; }
                }
                if (String.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") { msg = errore; }
                }
                // At most one message comes back, and only for the column named in the call.
                return msg;
            }
        }
    }
}
