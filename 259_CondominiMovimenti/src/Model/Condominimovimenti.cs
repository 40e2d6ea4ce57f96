using System;
using System.Collections.ObjectModel;

namespace CondominiMovimenti.Model
{
    /// <summary>
    /// One movement of a condominium (MG, MP, PF, IB) as the screen shows it: the columns of
    /// condominimovimenti, with its detail and payment rows and the payment state read beside them.
    /// </summary>
    public class Condominimovimenti : Libreria.ZENRELORModel
    {
        private int id;
        private short? idcondominio;
        private int anno;
        private string codiceriparto;
        private string tipo;
        private DateTime data;
        private string descrizione;
        private string riferimento;
        private int? idclifor;
        private decimal importo;
        private string ragionprinevane;
        /// <summary>
        /// A new movement can be marked paid; CaricaDati locks the payment of a loaded one whose
        /// open item is already settled or that has more than one payment row.
        /// </summary>
        private bool pagamentomodificabile = true;
        private bool swpagato;
        private int? idtipoincasso;
        private int? idtipopagamento;
        private Libreria.PartiteAperte.Partite partita;
        private ObservableCollection<Condominimovimentidettaglio> listadettaglio = new ObservableCollection<Condominimovimentidettaglio>();
        private ObservableCollection<Condominimovimentipagamenti> listapagamenti = new ObservableCollection<Condominimovimentipagamenti>();

        public int Id
        { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public short? IdCondominio
        { get { return idcondominio; } set { idcondominio = value; OnPropertyChanged("IdCondominio"); } }
        public int Anno
        { get { return anno; } set { anno = value; OnPropertyChanged("Anno"); } }
        public string CodiceRiparto
        { get { return codiceriparto; } set { codiceriparto = value; OnPropertyChanged("CodiceRiparto"); } }
        public string Tipo
        { get { return tipo; } set { tipo = value; OnPropertyChanged("Tipo"); } }
        public DateTime Data
        { get { return data; } set { data = value; OnPropertyChanged("Data"); } }
        public string Descrizione
        { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        public string Riferimento
        { get { return riferimento; } set { riferimento = value; OnPropertyChanged("Riferimento"); } }
        public int? IdClifor
        { get { return idclifor; } set { idclifor = value; OnPropertyChanged("IdClifor"); } }
        public decimal Importo
        { get { return importo; } set { importo = value; OnPropertyChanged("Importo"); } }
        public string RagionprineVane
        { get { return ragionprinevane; } set { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); } }
        public bool PagamentoModificabile
        { get { return pagamentomodificabile; } set { pagamentomodificabile = value; OnPropertyChanged("PagamentoModificabile"); } }
        public bool swPagato
        { get { return swpagato; } set { swpagato = value; OnPropertyChanged("swPagato"); } }
        public int? IdTipoIncasso
        { get { return idtipoincasso; } set { idtipoincasso = value; OnPropertyChanged("IdTipoIncasso"); } }
        /// <summary>
        /// Payment type (tipipagamenti.IdTabTipoPagamento) of the open item written for an unpaid
        /// MG or MP movement; it is not a column of the movement.
        /// </summary>
        public int? IdTipoPagamento
        { get { return idtipopagamento; } set { idtipopagamento = value; OnPropertyChanged("IdTipoPagamento"); } }
        public Libreria.PartiteAperte.Partite Partita
        { get { return partita; } set { partita = value; OnPropertyChanged("Partita"); } }
        public ObservableCollection<Condominimovimentidettaglio> ListaDettaglio
        { get { return listadettaglio; } set { listadettaglio = value; OnPropertyChanged("ListaDettaglio"); } }
        public ObservableCollection<Condominimovimentipagamenti> ListaPagamenti
        { get { return listapagamenti; } set { listapagamenti = value; OnPropertyChanged("ListaPagamenti"); } }
    }
}
