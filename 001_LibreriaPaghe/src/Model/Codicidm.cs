/*
 * Holds one reporting code as a bindable record. Each of the fourteen properties keeps its value
 * in a private field, then calls OnPropertyChanged, inherited from ZENRELORModel, with its own
 * name. A bound view therefore refreshes whenever a property is set, even when the new value
 * equals the old one.
 */
using Libreria;
using System;

namespace LibreriaPaghe.Model
{
    /// <summary>
    /// One reporting code, as read from the codicidm table of the Files database
    /// (GestioneDB.CaricaDatiFiles copies the columns by name). Varie.IncentivoInfoagg reads it.
    /// </summary>
    public class Codicidm : ZENRELORModel
    {
        /// <summary>
        /// Each private field backs exactly one property below. Assigning a field directly skips
        /// the change notification, so code inside the class goes through the property when a bound
        /// view must update.
        /// </summary>
        private string codice;
        private string descrizione;
        private DateTime? dal;
        private DateTime? al;
        private bool? swflagrichiesta1;
        private bool? swflagrichiesta2;
        private bool? swflagrichiesta3;
        private bool? swflagrichiesta4;
        private short? indicetag;
        private string quadro;
        /// <summary>
        /// IndiceProspetto is a byte?, so it holds only 0 to 255 or null. IndiceTag above is a
        /// short? and holds -32768 to 32767.
        /// </summary>
        private byte? indiceprospetto;
        private bool? swinfoagg;
        private bool? swinfoaggcontributivo;
        private string attributoinfoagg;

        public string Codice { get { return codice; } set { codice = value; OnPropertyChanged("Codice"); } }
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        public DateTime? Dal { get { return dal; } set { dal = value; OnPropertyChanged("Dal"); } }
        public DateTime? Al { get { return al; } set { al = value; OnPropertyChanged("Al"); } }
        /// <summary>
        /// The string passed to OnPropertyChanged must match the property name exactly, lowercase
        /// sw included. A rename that leaves the string unchanged would notify a name no binding
        /// listens to, and a copy by name would no longer fill the property.
        /// </summary>
        public bool? swFlagRichiesta1 { get { return swflagrichiesta1; } set { swflagrichiesta1 = value; OnPropertyChanged("swFlagRichiesta1"); } }
        public bool? swFlagRichiesta2 { get { return swflagrichiesta2; } set { swflagrichiesta2 = value; OnPropertyChanged("swFlagRichiesta2"); } }
        public bool? swFlagRichiesta3 { get { return swflagrichiesta3; } set { swflagrichiesta3 = value; OnPropertyChanged("swFlagRichiesta3"); } }
        public bool? swFlagRichiesta4 { get { return swflagrichiesta4; } set { swflagrichiesta4 = value; OnPropertyChanged("swFlagRichiesta4"); } }
        public short? IndiceTag { get { return indicetag; } set { indicetag = value; OnPropertyChanged("IndiceTag"); } }
        public string Quadro { get { return quadro; } set { quadro = value; OnPropertyChanged("Quadro"); } }
        public byte? IndiceProspetto { get { return indiceprospetto; } set { indiceprospetto = value; OnPropertyChanged("IndiceProspetto"); } }
        public bool? swInfoAgg { get { return swinfoagg; } set { swinfoagg = value; OnPropertyChanged("swInfoAgg"); } }
        public bool? swInfoAggContributivo { get { return swinfoaggcontributivo; } set { swinfoaggcontributivo = value; OnPropertyChanged("swInfoAggContributivo"); } }
        public string AttributoInfoAgg { get { return attributoinfoagg; } set { attributoinfoagg = value; OnPropertyChanged("AttributoInfoAgg"); } }
    }
}
