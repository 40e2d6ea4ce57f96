/*
 * Holds one row of the deposit situation report: the deposit's identity, date, number, type,
 * holder and total, together with one document and the amount it used from that deposit. A deposit
 * can span several rows, so SituazioneAccontiVVM.Stampa groups rows by IdAcconto, takes the
 * largest TotaleAcconto as the deposit total and sums Utilizzo. The same type fills the editable
 * list of deposits to deduct, where TotaleAcconto is overwritten in place. Only DataEvento and
 * PrenotazioneScalareEvento raise OnPropertyChanged, so changes to the other properties are not
 * pushed to bound controls.
 */
using Libreria;
using System;

namespace SituazioneAcconti.Model
{
    public class DatoStampa : ZENRELORModel
    {


        /// <summary>
        /// Grouping key in Stampa, and the key sent to AggiornaImportoAcconto when a deposit's
        /// total is edited.
        /// </summary>
        int idacconto;
        public int IdAcconto
        {
            get { return idacconto; }
            set { idacconto = value; }
        }

        DateTime? datadocumento;
        public DateTime? DataDocumento
        {
            get { return datadocumento; }
            set { datadocumento = value; }
        }

        int? numerodocumento;
        public int? NumeroDocumento
        {
            get { return numerodocumento; }
            set { numerodocumento = value; }
        }

        string tipodocumento;
        public string TipoDocumento
        {
            get { return tipodocumento; }
            set { tipodocumento = value; }
        }

        string intestatariodocumento;
        public string IntestatarioDocumento
        {
            get { return intestatariodocumento; }
            set { intestatariodocumento = value; }
        }

        /// <summary>
        /// Amount this row's document used; Stampa sums it per deposit and again over all printed
        /// rows.
        /// </summary>
        decimal utilizzo;
        public decimal Utilizzo
        {
            get { return utilizzo; }
            set { utilizzo = value; }
        }

        /// <summary>
        /// ModificaImportoAcconto writes a new value here only when it is not below Utilizzo.
        /// </summary>
        decimal totaleacconto;
        public decimal TotaleAcconto
        {
            get { return totaleacconto; }
            set { totaleacconto = value; }
        }

        decimal residuo;
        /// <summary>
        /// Computed on each read and has no setter, e.g. TotaleAcconto 250 and Utilizzo 100 give
        /// 150. It works per row, while Stampa's spent test uses the deposit's summed usage.
        /// </summary>
        public decimal Residuo
        {
            get { return TotaleAcconto - Utilizzo; }
        }

        int? idprenotazione;
        public int? IdPrenotazione
        {
            get { return idprenotazione; }
            set { idprenotazione = value; }
        }

        int? idintestatarioacconto;
        public int? IdIntestatarioAcconto
        {
            get { return idintestatarioacconto; }
            set { idintestatarioacconto = value; }
        }

        private string accontoagenzia;
        public string AccontoAgenzia
        {
            get { return accontoagenzia; }
            set { accontoagenzia = value; }
        }

        private DateTime dataacconto;
        public DateTime DataAcconto
        {
            get { return dataacconto; }
            set { dataacconto = value; }
        }

        private int numeroacconto;
        public int NumeroAcconto
        {
            get { return numeroacconto; }
            set { numeroacconto = value; }
        }

        private string tipoacconto;
        public string TipoAcconto
        {
            get { return tipoacconto; }
            set { tipoacconto = value; }
        }

        /// <summary>
        /// Stampa appends ": " and DescrizioneDettaglio to this when that text is not empty, so the
        /// holder shown on the report carries the detail.
        /// </summary>
        private string intestatarioacconto;
        public string IntestatarioAcconto
        {
            get { return intestatarioacconto; }
            set { intestatarioacconto = value; }
        }

        private int? progressivoprenotazione;
        public int? ProgressivoPrenotazione
        {
            get { return progressivoprenotazione; }
            set { progressivoprenotazione = value; }
        }

        private string tipopagamento;
        public string TipoPagamento
        {
            get { return tipopagamento; }
            set { tipopagamento = value; }
        }

        private string descrizionedettaglio;
        public string DescrizioneDettaglio
        {
            get { return descrizionedettaglio; }
            set { descrizionedettaglio = value; }
        }

        DateTime? dataevento;
        public DateTime? DataEvento
        {
            get { return dataevento; }
            set { dataevento = value; OnPropertyChanged("DataEvento");  }
        }

        string prenotazionescalareevento;
        public string PrenotazioneScalareEvento
        {
            get { return prenotazionescalareevento; }
            set { prenotazionescalareevento = value; OnPropertyChanged("PrenotazioneScalareEvento"); }
        }


    }
}
