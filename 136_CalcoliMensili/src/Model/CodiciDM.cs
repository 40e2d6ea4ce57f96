/*
 * Holds one reporting code record as a bindable model. Each setter stores the value and then
 * raises a change notification through the base class. The attributes on Codice and IndiceTag are
 * metadata only, because no setter reads them. Validity dates, request flags and additional
 * information fields are stored independently.
 */
using System;

using Libreria;

namespace CalcoliMensili.Model
{
    /// <summary>
    /// Reporting code record. Every setter stores the value and then raises a change notification
    /// named after the property, so bound screens refresh; a renamed property must have bridator
    /// notification string renamed too, or bindings stop updating.
    /// </summary>
    public class Codicidm : ZENRELORModel
    {
        /// <summary>
        /// The private fields are changed only through their properties, so each change raises a
        /// notification.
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
        private byte? indiceprospetto;
        private bool? swinfoagg;
        private bool? swinfoaggcontributivo;
        private string attributoinfoagg;

        /// <summary>
        /// The setter stores the value unchanged; for example, "ab" stays lowercase and "ABCDE"
        /// keeps five characters unless code that reads the attributes acts on them.
        /// </summary>
        [ToUpper(true)]
        [LunghezzaMax(4)]
        public string Codice { get { return codice; } set { codice = value; base.OnPropertyChanged("Codice"); } }

        public string Descrizione { get { return descrizione; } set { descrizione = value; base.OnPropertyChanged("Descrizione"); } }

        /// <summary>
        /// Dal and Al are nullable and independent; null means an open or unset bound, and neither
        /// setter compares the two dates.
        /// </summary>
        public DateTime? Dal { get { return dal; } set { dal = value; base.OnPropertyChanged("Dal"); } }

        public DateTime? Al { get { return al; } set { al = value; base.OnPropertyChanged("Al"); } }

        /// <summary>
        /// Each of the four request flags is three-state: true, false, or null when unset.
        /// </summary>
        public bool? swFlagRichiesta1 { get { return swflagrichiesta1; } set { swflagrichiesta1 = value; base.OnPropertyChanged("swFlagRichiesta1"); } }

        public bool? swFlagRichiesta2 { get { return swflagrichiesta2; } set { swflagrichiesta2 = value; base.OnPropertyChanged("swFlagRichiesta2"); } }

        public bool? swFlagRichiesta3 { get { return swflagrichiesta3; } set { swflagrichiesta3 = value; base.OnPropertyChanged("swFlagRichiesta3"); } }

        public bool? swFlagRichiesta4 { get { return swflagrichiesta4; } set { swflagrichiesta4 = value; base.OnPropertyChanged("swFlagRichiesta4"); } }

        /// <summary>
        /// short? holds null or -32768 to 32767; the three-digit attribute does not stop larger
        /// values being stored.
        /// </summary>
        [CifreIntere(3)]
        public short? IndiceTag { get { return indicetag; } set { indicetag = value; base.OnPropertyChanged("IndiceTag"); } }

        public string Quadro { get { return quadro; } set { quadro = value; base.OnPropertyChanged("Quadro"); } }

        public byte? IndiceProspetto { get { return indiceprospetto; } set { indiceprospetto = value; base.OnPropertyChanged("IndiceProspetto"); } }


        #region PropertyAggiuntiveCridd
        /// <summary>
        /// These additional information properties follow the same store-then-notify pattern and
        /// have no validation of their own.
        /// </summary>
        public bool? swInfoAgg { get { return swinfoagg; } set { swinfoagg = value; base.OnPropertyChanged("swInfoAgg"); } }

        public bool? swInfoAggContributivo { get { return swinfoaggcontributivo; } set { swinfoaggcontributivo = value; base.OnPropertyChanged("swInfoAggContributivo"); } }

        public string AttributoInfoAgg { get { return attributoinfoagg; } set { attributoinfoagg = value; base.OnPropertyChanged("AttributoInfoAgg"); } }
        #endregion PropertyAggiuntiveCridd
    }
}
