/*
 * Holds plain data shapes for the hotel front desk: guest and room pairs, URW check-in, check-out
 * and room-move payloads with their response, anomaly rows, per-room movement rows, activity
 * bookings and per-facility interface settings. Most of these are auto-property records with no
 * behaviour. Movimenti derives a completeness flag and two WPF visibilities from its two guest
 * counts, and recomputes them whenever either count is set. StrutturericettiveInterfacciamenti
 * raises change notifications through ZENRELORModel and reports a required-field error through
 * IDataErrorInfo, keeping IsValid in step with IdStruttura.
 */
using System;
using System.ComponentModel.DataAnnotations.Schema;
using System.Text.Json.Serialization;
using Libreria;
using System.ComponentModel;

namespace Tableau.Model
{
    /// <summary>
    /// Room, guest and message-exclusion values are all kept as strings, and nothing here converts
    /// or checks them.
    /// </summary>
    public class DatoOspite
    {
        public string Camera { get; set; }
        public string Ospite { get; set; }
        public string EsclusioneMessaggi { get; set; }

    }

    // class per gestione URW

    public class RoomMoveURW
    {
        /// <summary>
        /// A room move carries the source RoomId and the target RoomIdTo, along with the same
        /// identifiers that CheckOutURW carries.
        /// </summary>
        public string IdStruttura { get; set; }
        public string Voucher { get; set; }
        public string RoomId { get; set; }

        public string IdPms { get; set; }
        public DateTime DataEvento { get; set; }
        public string RoomIdTo { get; set; }
        public string RoomName { get; set; }

    }

    /// <summary>
    /// Esito and Errori are both free strings that this class does not interpret.
    /// </summary>
    public class ResponseURW
    {
        public string Esito { get; set; }
        public string Errori { get; set; }

    }
    /// <summary>
    /// DataInizio and DataFine are nullable, so a row can lack either date, and Quantita and Valore
    /// are decimal so amounts stay exact.
    /// </summary>
    public class Anomalie
    {
        public bool Selezione { get; set; }
        public string Tipo { get; set; }
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Nominativo { get; set; }
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        public int Progressivo { get; set; }
        public string Articolo { get; set; }
        public decimal Quantita { get; set; }
        public decimal Valore { get; set; }
        public string Reparto { get; set; }
    }

    /// <summary>
    /// Movimenti raises no change notification, and Completo and both visibilities are stored
    /// values that are recalculated only when a guest count is assigned.
    /// </summary>
    public class Movimenti
    {


        public string Camera { get; set; }
        public string Prenotato { get; set; }
        public DateTime DataArrivo { get; set; }
        public DateTime DataPartenza { get; set; }



        public int NumeroOspiti
        {
            get { return numeroospiti; }
            set
            {
                numeroospiti = value;
                // Takes the complete branch only when the two counts match and are nonzero. For
                // example, 3 and 3 sets Completo true, shows the check and hides the text. 3 and 2
                // leads to the else branch, and so does 0 and 0. The single & evaluates both
                // sides, but on bools it gives the same result as &&.
                if (NumeroOspitiAzione == NumeroOspiti & NumeroOspiti != 0)
                {
                    Completo = true;
                    VisibilitaCheck = System.Windows.Visibility.Visible;
                    VisibilitaText = System.Windows.Visibility.Hidden;
                }
                else
                {
                    Completo = false;
                    VisibilitaText = System.Windows.Visibility.Visible;
                    VisibilitaCheck = System.Windows.Visibility.Hidden;
                }

            }
        }
        private int numeroospiti;

        public int NumeroOspitiAzione
        {
            get { return numeroospitiazione; }
            set
            {
                numeroospitiazione = value;
                // This is the same test as in NumeroOspiti, so once both counts are set the
                // outcome does not depend on which was set first. Between the two assignments the
                // flags show an intermediate state.
                if (NumeroOspitiAzione == NumeroOspiti & NumeroOspiti != 0)
                {
                    Completo = true;
                    VisibilitaCheck = System.Windows.Visibility.Visible;
                    VisibilitaText = System.Windows.Visibility.Hidden;
                }
                else
                {
                    Completo = false;
                    VisibilitaText = System.Windows.Visibility.Visible;
                    VisibilitaCheck = System.Windows.Visibility.Hidden;
                }
            }
        }
        private int numeroospitiazione;

        /// <summary>
        /// Completo can be assigned directly, but the next assignment to either count overwrites
        /// it.
        /// </summary>
        public bool Completo
        {
            get { return completo; }
            set { completo = value; }
        }
        private bool completo;

        public System.Windows.Visibility VisibilitaCheck
        {
            get { return visibilitacheck; }
            set { visibilitacheck = value; }
        }
        /// <summary>
        /// Both visibilities start Hidden, so neither the check nor the text shows until a count is
        /// set. From then on exactly one of them is Visible.
        /// </summary>
        private System.Windows.Visibility visibilitacheck = System.Windows.Visibility.Hidden;

        public System.Windows.Visibility VisibilitaText
        {
            get { return visibilitatext; }
            set { visibilitatext = value; }
        }
        private System.Windows.Visibility visibilitatext = System.Windows.Visibility.Hidden;
        public string Riga { get; set; }












    }
    public class PrenotazioniAttivita
    {
        /// <summary>
        /// Ora is kept as text rather than as a time value.
        /// </summary>
        public string Ora { get; set; }
        public string Camera { get; set; }
        public string Descrizione { get; set; }
    }
    /// <summary>
    /// Carries the same five identifiers as RoomMoveURW, without the target room fields.
    /// </summary>
    public class CheckOutURW
    {
        public string IdStruttura { get; set; }
        public string Voucher { get; set; }
        public string RoomId { get; set; }
        public string IdPms { get; set; }
        public DateTime DataEvento { get; set; }
    }
    public class CheckinURW
    {
        public string IdStruttura { get; set; }
        public string Voucher { get; set; }
        public string RoomId { get; set; }
        public string RoomName { get; set; }
        public string Cognome { get; set; }
        public string Nome { get; set; }
        /// <summary>
        /// DataDiNascita is nullable, so a guest can be sent without a birth date.
        /// </summary>
        public DateTime? DataDiNascita { get; set; }
        public string Email { get; set; }
        /// <summary>
        /// IdPms is an int here, whereas RoomMoveURW and CheckOutURW carry it as a string.
        /// </summary>
        public int IdPms { get; set; }
        public string Pin { get; set; }
        public DateTime DataArrivo { get; set; }
        public DateTime DataPartenza { get; set; }
        public DateTime DataEvento { get; set; }
    }


    /// <summary>
    /// Each setter raises OnPropertyChanged with a hand-written name. Lower-case names such as
    /// owneridFacileCheckin must stay identical to their notification strings when renamed. The
    /// string fields carry LunghezzaMax values from 2 on Tipo up to 100 on POChiaveSegreta. POTipo,
    /// owneridFacileCheckin and swTiger are nullable, so null stays distinct from 0 or false.
    /// </summary>
    public class StrutturericettiveInterfacciamenti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        private int idstruttura;
        public int IdStruttura
        {
            get { return idstruttura; }
            set { idstruttura = value; OnPropertyChanged("IdStruttura"); }
        }
        private string tipo;
        [LunghezzaMax(2)]
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }
        private string privatekeypassportscan;
        [LunghezzaMax(50)]
        public string PrivateKeyPassportScan
        {
            get { return privatekeypassportscan; }
            set { privatekeypassportscan = value; OnPropertyChanged("PrivateKeyPassportScan"); }
        }
        private string publickeypassportscan;
        [LunghezzaMax(50)]
        public string PublicKeyPassportScan
        {
            get { return publickeypassportscan; }
            set { publickeypassportscan = value; OnPropertyChanged("PublicKeyPassportScan"); }
        }
        private int? potipo;
        public int? POTipo
        {
            get { return potipo; }
            set { potipo = value; OnPropertyChanged("POTipo"); }
        }
        private string poid;
        [LunghezzaMax(20)]
        public string POId
        {
            get { return poid; }
            set { poid = value; OnPropertyChanged("POId"); }
        }
        private string poalias;
        [LunghezzaMax(30)]
        public string POAlias
        {
            get { return poalias; }
            set { poalias = value; OnPropertyChanged("POAlias"); }
        }
        private string pochiavesegreta;
        [LunghezzaMax(100)]
        public string POChiaveSegreta
        {
            get { return pochiavesegreta; }
            set { pochiavesegreta = value; OnPropertyChanged("POChiaveSegreta"); }
        }
        private string pocredentials;
        [LunghezzaMax(50)]
        public string POCredentials
        {
            get { return pocredentials; }
            set { pocredentials = value; OnPropertyChanged("POCredentials"); }
        }
        private string idurw;
        [LunghezzaMax(50)]
        public string IdURW
        {
            get { return idurw; }
            set { idurw = value; OnPropertyChanged("IdURW"); }
        }
        private int? owneridfacilecheckin;
        public int? owneridFacileCheckin
        {
            get { return owneridfacilecheckin; }
            set { owneridfacilecheckin = value; OnPropertyChanged("owneridFacileCheckin"); }
        }

        private string pwdfacilecheckin;
        [LunghezzaMax(50)]
        public string pwdFacileCheckin
        {
            get { return pwdfacilecheckin; }
            set { pwdfacilecheckin = value; OnPropertyChanged("pwdFacileCheckin"); }
        }

        private string userfacilecheckin;
        [LunghezzaMax(50)]
        public string userFacileCheckin
        {
            get { return userfacilecheckin; }
            set { userfacilecheckin = value; OnPropertyChanged("userFacileCheckin"); }
        }
        private string authtokenhoau;
        [LunghezzaMax(50)]
        public string authTokenHoau
        {
            get { return authtokenhoau; }
            set { authtokenhoau = value; OnPropertyChanged("authTokenHoau"); }
        }

        private string useridhoau;
        [LunghezzaMax(50)]
        public string userIdHoau
        {
            get { return useridhoau; }
            set { useridhoau = value; OnPropertyChanged("userIdHoau"); }
        }

        private bool? swtiger;
        public bool? swTiger
        {
            get { return swtiger; }
            set { swtiger = value; OnPropertyChanged("swTiger"); }
        }

        #region errori
        /// <summary>
        /// Error returns null, so no object-level error is reported and only the per-column indexer
        /// produces messages.
        /// </summary>
        public string Error
        {
            get
            { return null; }
        }
        /// <summary>
        /// Each call resets IsValid and then clears it again if IdStruttura is 0, so IsValid
        /// reflects only the check just run. The message is returned only for the IdStruttura
        /// column, but IsValid goes false whichever column WPF asks about. Any new required field
        /// has to follow the same pattern: clear IsValid every time, and return the message only
        /// for bridator own column.
        /// </summary>
        public string this[string columnName]
        {
            get
            {

                this.IsValid = true;
                string msg = "Campo obbligatorio";
                string returnmessage = null;
                // With IdStruttura 0, asking for "Tipo" sets IsValid false but returns null, while
                // asking for "IdStruttura" returns "Campo obbligatorio". Any nonzero id passes,
                // including a negative one.
                if (IdStruttura == 0) { this.IsValid = false; if (columnName == "IdStruttura") { returnmessage = msg; } }

                return returnmessage;
            }
        }
        #endregion
    }

}
