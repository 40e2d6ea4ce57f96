/*
 * Holds the data of one Aziendeappaltocommessa as a bindable object. It links an Aziendeappalto, a
 * province from GestioneAnagrafica, an Aziendecantieri site and an Aziendeenti with codes, status
 * values and flags. Every setter first writes its backing field and then calls the inherited
 * OnPropertyChanged with the property name as a string literal. Because of that order, code
 * reacting to the call already reads the new value. No setter compares the old and new values, so
 * assigning the same value still triggers the call.
 */
using System;
using System.ComponentModel.DataAnnotations;
using Libreria;

namespace Aziende.Model
{
    public class Aziendeappaltocommessa : ZENRELORModel
    {
        /// <summary>
        /// Non-nullable, so a freshly built object reports 0 here until an Id is assigned.
        /// </summary>
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// The setter stores whatever reference it receives, including null, with no check against
        /// the other references on this object.
        /// </summary>
        private Model.Aziendeappalto appalto;
        public Model.Aziendeappalto Appalto
        {
            get { return appalto; }
            set { appalto = value; OnPropertyChanged("Appalto"); }
        }

        private String codice;
        [LunghezzaMax(10)]
        public String Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        private String descrizione;
        [LunghezzaMax(100)]
        public String Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        private GestioneAnagrafica.Model.Province provincia;
        public GestioneAnagrafica.Model.Province Provincia
        {
            get { return provincia; }
            set { provincia = value; OnPropertyChanged("Provincia"); }
        }

        private String cecodicecassa;
        [LunghezzaMax(15)]
        public String CECodiceCassa
        {
            get { return cecodicecassa; }
            set { cecodicecassa = value; OnPropertyChanged("CECodiceCassa"); }
        }

        /// <summary>
        /// Situazione and SituazioneData are separate fields: setting the status never stamps the
        /// date. Callers that change one must set the other themselves.
        /// </summary>
        private String situazione;
        [LunghezzaMax(1)]
        public String Situazione
        {
            get { return situazione; }
            set { situazione = value; OnPropertyChanged("Situazione"); }
        }

        private DateTime? situazionedata;
        public DateTime? SituazioneData
        {
            get { return situazionedata; }
            set { situazionedata = value; OnPropertyChanged("SituazioneData"); }
        }

        /// <summary>
        /// AttivitaFino2007 and AttivitaDa2007 are stored side by side, each tagged
        /// LunghezzaMax(2). Nothing in this class decides which of the two applies.
        /// </summary>
        private String attivitafino2007;
        [LunghezzaMax(2)]
        public String AttivitaFino2007
        {
            get { return attivitafino2007; }
            set { attivitafino2007 = value; OnPropertyChanged("AttivitaFino2007"); }
        }

        private String attivitada2007;
        [LunghezzaMax(2)]
        public String AttivitaDa2007
        {
            get { return attivitada2007; }
            set { attivitada2007 = value; OnPropertyChanged("AttivitaDa2007"); }
        }

        /// <summary>
        /// Trasferta, Subappalto and Interinale are bool?, so null is a third state distinct from
        /// false. Only the first two carry CifreIntere(1).
        /// </summary>
        private bool? trasferta;
        [CifreIntere(1)]
        public bool? Trasferta
        {
            get { return trasferta; }
            set { trasferta = value; OnPropertyChanged("Trasferta"); }
        }

        private bool? subappalto;
        [CifreIntere(1)]
        public bool? Subappalto
        {
            get { return subappalto; }
            set { subappalto = value; OnPropertyChanged("Subappalto"); }
        }

        private bool? interinale;
        public bool? Interinale
        {
            get { return interinale; }
            set { interinale = value; OnPropertyChanged("Interinale"); }
        }

        private Model.Aziendecantieri cantiere;
        public Model.Aziendecantieri Cantiere
        {
            get { return cantiere; }
            set { cantiere = value; OnPropertyChanged("Cantiere"); }
        }

        /// <summary>
        /// Holds an Aziendeenti, not Casseedili, even though Aziendeenti has bridator own CassaEdile of
        /// type Casseedili.
        /// </summary>
        private Model.Aziendeenti cassaedile;
        public Model.Aziendeenti CassaEdile
        {
            get { return cassaedile; }
            set { cassaedile = value; OnPropertyChanged("CassaEdile"); }
        }

        /// <summary>
        /// The byte? range is 0 to 255. This value is kept apart from the Cantiere reference above
        /// and is not derived from it.
        /// </summary>
        private byte? codicecantiere;
        public byte? CodiceCantiere
        {
            get { return codicecantiere; }
            set { codicecantiere = value; OnPropertyChanged("CodiceCantiere"); }
        }

        /// <summary>
        /// Independent of the CassaEdile reference: assigning an Aziendeenti there does not copy
        /// its Id here, so the two can disagree unless both are set.
        /// </summary>
        private int? idaziendeenti;
        public int? IdAziendeEnti
        {
            get { return idaziendeenti; }
            set { idaziendeenti = value; OnPropertyChanged("IdAziendeEnti"); }
        }

        private String codiceidentificativomut;
        [LunghezzaMax(15)]
        public String CodiceIdentificativoMUT
        {
            // Renaming a property without updating its literal would make the setter notify under
            // the old name.
            get { return codiceidentificativomut; }
            set { codiceidentificativomut = value; OnPropertyChanged("CodiceIdentificativoMUT"); }
        }
    }
}
