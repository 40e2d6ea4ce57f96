/*
 * Groups the data of one contribution position: the position record, its employees, the return, a
 * list of codici fiscali strings, a decimal Forza, detail lines, CIG authorizations and union
 * support data. All detail lines live in a single Dettagliodm list. QuadroB and QuadroD filter
 * that list by Quadro and sort it by Codice, building a new collection on each read. Dettagliodm
 * derives Qualifica by joining three parts and exposes Importo as a debit or a credit depending on
 * Quadro. Appoggiosindacati groups employees per IdSindacato and IdContratto.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;

namespace CalcoliMensili.Model
{
    /// <summary>
    /// One contribution position for the month: the employer, bridator employees, bridator return, and the
    /// codes and lines derived for it.
    /// </summary>
    public class Posizioni : ZENRELORModel
    {
        private Aziendeenti posizione;

        public Aziendeenti Posizione
        {
            get { return this.posizione; }
            set { posizione = value; OnPropertyChanged(nameof(Posizione)); }
        }

        private ObservableCollection<Uniemensdipendenti> dipendenti;

        public ObservableCollection<Uniemensdipendenti> Dipendenti
        {
            get { return this.dipendenti; }
            set { dipendenti = value; OnPropertyChanged(nameof(Dipendenti)); }
        }

        private Uniemensazienda denuncia;

        public Uniemensazienda Denuncia
        {
            get { return this.denuncia; }
            set { this.denuncia = value; OnPropertyChanged(nameof(Denuncia)); }
        }

        /// <summary>
        /// This is a List&lt;string&gt;, not an ObservableCollection, so adding or removing items
        /// raises no notification. Only replacing the whole list calls OnPropertyChanged.
        /// </summary>
        private List<string> listacodicifiscali;

        public List<string> ListaCodiciFiscali
        {
            get { return this.listacodicifiscali; }
            set { this.listacodicifiscali = value; OnPropertyChanged(nameof(ListaCodiciFiscali)); }
        }

        private decimal forza;

        public decimal Forza
        {
            get { return this.forza; }
            set { forza = value; OnPropertyChanged(nameof(Forza)); }
        }

        /// <summary>
        /// This list is the source for QuadroB and QuadroD, so it must be set before either is
        /// read: Where on a null list throws ArgumentNullException. The setter notifies only
        /// ListaDettagliodm, so bindings on QuadroB and QuadroD aren't told of the change.
        /// </summary>
        private ObservableCollection<Dettagliodm> listadettagliodm;

        public ObservableCollection<Dettagliodm> ListaDettagliodm
        {
            get { return this.listadettagliodm; }
            set { this.listadettagliodm = value; OnPropertyChanged(nameof(ListaDettagliodm)); }
        }

        /// <summary>
        /// Each read returns a new collection holding the lines whose Quadro is exactly "B",
        /// ordered by Codice with the default string comparer. For example, lines (B,"Z1"),
        /// (D,"A1") and (B,"M2") give M2 then Z1. The match is case-sensitive, so "b" is left out,
        /// and edits to the returned collection don't reach listadettagliodm.
        /// </summary>
        public ObservableCollection<Dettagliodm> QuadroB
        {
            get
            {
                return new ObservableCollection<Dettagliodm>(listadettagliodm.Where(x => x.Quadro == "B").OrderBy(O => O.Codice));
            }
        }

        /// <summary>
        /// Works like QuadroB but keeps lines with Quadro "D". A line whose Quadro is any other
        /// value, or null, appears in neither view.
        /// </summary>
        public ObservableCollection<Dettagliodm> QuadroD
        {
            get
            {
                return new ObservableCollection<Dettagliodm>(listadettagliodm.Where(x => x.Quadro == "D").OrderBy(O => O.Codice));
            }
        }

        private ObservableCollection<Autorizzazionicig> autorizzazionicig;

        public ObservableCollection<Autorizzazionicig> Autorizzazionicig
        {
            get { return this.autorizzazionicig; }
            set { autorizzazionicig = value; OnPropertyChanged(nameof(Autorizzazionicig)); }
        }

        private ObservableCollection<Appoggiosindacati> listasindacati;

        public ObservableCollection<Appoggiosindacati> ListaSindacati
        {
            get { return this.listasindacati; }
            set { this.listasindacati = value; OnPropertyChanged(nameof(ListaSindacati)); }
        }

    }

    /// <summary>
    /// A plain data line made of auto-properties. It has no change notification, so edits to an
    /// existing line aren't announced to bindings.
    /// </summary>
    public class Dettagliodm
    {
        public string Quadro { get; set; }
        public string Codice { get; set; }
        public string Qualifica1 { get; set; }
        public string Qualifica2 { get; set; }
        public string Qualifica3 { get; set; }
        /// <summary>
        /// The parts are joined with +, which treats a null part as empty. For example, "1" + null
        /// + "F" gives "1F".
        /// </summary>
        public string Qualifica { get { return this.Qualifica1 + this.Qualifica2 + this.Qualifica3; } }
        public string TipoContribuzione { get; set; }
        public int Dipendenti { get; set; }
        public int Valore { get; set; }
        public int Imponibile { get; set; }
        public decimal Importo { get; set; }
        /// <summary>
        /// Importo shows as a debit only when Quadro is "B" and as a credit only when Quadro is
        /// "D"; any other Quadro gives null for both. For example, Importo 120.50 with Quadro "D"
        /// gives ImportoDebito null and ImportoCredito 120.50.
        /// </summary>
        public decimal? ImportoDebito { get { return this.Quadro == "B" ? Importo : (decimal?)null; } }
        public decimal? ImportoCredito { get { return this.Quadro == "D" ? Importo : (decimal?)null; } }
        public decimal Aliquota { get; set; }
    }

    /// <summary>
    /// CodiceContratto and CodiceFederazione are auto-properties that raise no notification. The id
    /// and list setters here do notify.
    /// </summary>
    public class Appoggiosindacati : ZENRELORModel
    {
        private Int32 idsindacato;

        public Int32 IdSindacato
        {
            get { return this.idsindacato; }
            set { this.idsindacato = value; OnPropertyChanged("IdSindacato"); }
        }

        public string CodiceContratto { get; set; }
        public string CodiceFederazione { get; set; }

        private Int32 idcontratto;

        public Int32 IdContratto
        {
            get { return this.idcontratto; }
            set { this.idcontratto = value; OnPropertyChanged("IdContratto"); }
        }

        private ObservableCollection<AppoggiosindacatiDipendenti> listadipendenti;

        public ObservableCollection<AppoggiosindacatiDipendenti> ListaDipendenti
        {
            get { return this.listadipendenti; }
            set { listadipendenti = value; OnPropertyChanged(nameof(ListaDipendenti)); }
        }

    }

    public class AppoggiosindacatiDipendenti : ZENRELORModel
    {
        private Int32 idanagrafica;

        public Int32 IdAnagrafica
        {
            get { return this.idanagrafica; }
            set { this.idanagrafica = value; OnPropertyChanged("IdAnagrafica"); }
        }

        private Boolean swrsa;
        public Boolean swRSA
        {
            get { return this.swrsa; }
            set { this.swrsa = value; OnPropertyChanged("swRSA"); }
        }

    }

    /// <summary>
    /// Every setter in this class calls OnPropertyChanged with nameof, so renaming a property keeps
    /// its notification in step.
    /// </summary>
    public class Sindacati : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return this.id; }
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }

        private string descrizione;

        public string Descrizione
        {
            get { return this.descrizione; }
            set { this.descrizione = value; OnPropertyChanged(nameof(Descrizione)); }
        }

        private string iban;

        public string Iban
        {
            get { return this.iban; }
            set { this.iban = value; OnPropertyChanged(nameof(Iban)); }
        }

        private string indirizzo;

        public string Indirizzo
        {
            get { return this.indirizzo; }
            set { this.indirizzo = value; OnPropertyChanged(nameof(Indirizzo)); }
        }

        private string codicecomune;

        public string CodiceComune
        {
            get { return this.codicecomune; }
            set { this.codicecomune = value; OnPropertyChanged(nameof(CodiceComune)); }
        }

        private string codiceuniemens;

        public string CodiceUniemens
        {
            get { return this.codiceuniemens; }
            set { this.codiceuniemens = value; OnPropertyChanged(nameof(CodiceUniemens)); }
        }

        private string codiceuniemensrs;

        public string CodiceUniemensRS
        {
            get { return this.codiceuniemensrs; }
            set { this.codiceuniemensrs = value; OnPropertyChanged(nameof(CodiceUniemensRS)); }
        }


    }

}
