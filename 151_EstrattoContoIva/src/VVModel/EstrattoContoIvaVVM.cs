/*
 * Drives the IVA statement screen. The constructor loads lookup lists and the current company,
 * ImpostaAzienda picks an activity and year, and setting Esercizio derives the date range. The
 * views call in on focus and selection events, and the model reaches back through UCEC, UCECCF and
 * UCECSO to move focus and swap the counterpart panel. VisualizzaCommand runs CaricaDati, which
 * fetches rows, fills codes and descriptions from the cached lists and sums signed totals.
 * StampaCommand sends those rows to a report viewer.
 */
using System;
using System.ComponentModel;
using System.Collections.ObjectModel;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using LibreriaContabilita.PianoConti;
using EstrattoContoIva.Model;
using EstrattoContoIva.DataAccess;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Main;

namespace EstrattoContoIva.VVModel;

public class EstrattoContoIvaVVM : INotifyPropertyChanged
{
    public DelegateCommand VisualizzaCommand { get; private set; }
    public DelegateCommand StampaCommand { get; private set; }

    /// <summary>
    /// Lookup lists are loaded once here. CaricaDati resolves every row against them, so records
    /// added later are not seen. InfoGlobali.IdAziendaCorrente must have a value, or .Value throws.
    /// </summary>
    public EstrattoContoIvaVVM(EstrattoContoIvaProvider provider)
    {
        this.provider = provider;

        ListaCausali = LibreriaContabilita.DataAccess.ArchiviProvider.GetCausali(false);
        ListaCodiceIva = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva();
        ListaTipoConto = GestoreTabelle.GetTabelle(97);
        AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente.Value);
        ListaAziende = RicercaAziendaProvider.GetAziende();
        ListaSottoconti = GestorePianoConti.GetSottocontiPco(null, null, "S", null);
        ListaClientiFornitori = provider.GetClientiFornitori();

        // Runs before any view exists, so UCEC is still null and SceltaAttivita skips its focus
        // calls.
        ImpostaAzienda();

        swEsercizio = false;

        // Setting TipoConto does not build the filter panel. That happens in CtrTipoConto, called
        // from the combo's SelectionChanged.
        TipoConto = "C";

        // Visualizza is enabled only with a company, a year of at least 2002 and DataInizio not
        // after DataFine. Stampa is enabled only once rows are loaded.
        VisualizzaCommand = new DelegateCommand((object o) => CaricaDati(), (object o) => AbilitaVisualizzaCommand());
        StampaCommand = new DelegateCommand((object o) => Stampa(), (object o) => AbilitaStampaCommand());
    }

    /// <summary>
    /// Assigned by each control's constructor. CtrTipoConto replaces UCECCF and UCECSO with new
    /// instances each time the type changes.
    /// </summary>
    public UCEstrattoContoIva UCEC;
    public UCEstrattoContoIvaClifor UCECCF;
    public UCEstrattoContoIvaSottoconto UCECSO;

    public Stack<System.Windows.Controls.UserControl> ListaUC;

    private EstrattoContoIvaProvider provider;

    #region Properties
    int esercizio;
    public int Esercizio
    {
        get { return esercizio; }
        // A nonzero year overwrites DataInizio and DataFine through CalcoloPeriodo, discarding
        // manual date edits. Zero leaves the dates unchanged.
        set { esercizio = value; OnPropertyChanged("Esercizio"); if(value != 0) CalcoloPeriodo(); }
    }

    bool swesercizio;
    /// <summary>
    /// True only while the year box is losing focus, so SceltaAttivita's final refocus is skipped.
    /// </summary>
    public bool swEsercizio
    {
        get { return swesercizio; }
        set { swesercizio = value; OnPropertyChanged("swEsercizio"); }
    }

    DateTime datainizio;
    public DateTime DataInizio
    {
        get { return datainizio; }
        set { datainizio = value; OnPropertyChanged("DataInizio"); }
    }

    DateTime datafine;
    public DateTime DataFine
    {
        get { return datafine; }
        set { datafine = value; OnPropertyChanged("DataFine"); }
    }

    string tipoconto;
    public string TipoConto
    {
        get { return tipoconto; }
        set { tipoconto = value; OnPropertyChanged("TipoConto"); }
    }

    Nullable<int> idcontofiltro;
    /// <summary>
    /// Account filter for type G. CtrTipoConto clears it when a C, F or S type is chosen.
    /// </summary>
    public Nullable<int> IdContoFiltro
    {
        get { return idcontofiltro; }
        set { idcontofiltro = value; OnPropertyChanged("IdContoFiltro"); }
    }

    Nullable<int> idcliforfiltro;
    /// <summary>
    /// Customer/supplier filter. It is cleared for type G and wins over IdContoFiltro in
    /// CaricaDati.
    /// </summary>
    public Nullable<int> IdCliforFiltro
    {
        get { return idcliforfiltro; }
        set { idcliforfiltro = value; OnPropertyChanged("IdCliforFiltro"); }
    }

    string codiceiva;
    public string CodiceIva
    {
        get { return codiceiva; }
        set { codiceiva = value; OnPropertyChanged("CodiceIva"); }
    }

    Aziende aziendacorrente;
    public Aziende AziendaCorrente
    {
        get { return aziendacorrente; }
        set { aziendacorrente = value; OnPropertyChanged("AziendaCorrente"); }
    }

    ObservableCollection<Aziendeattivita> listaattivita;
    public ObservableCollection<Aziendeattivita> ListaAttivita
    {
        get { return listaattivita; }
        set { listaattivita = value; OnPropertyChanged("ListaAttivita"); }
    }

    Aziendeattivita attivitacorrente;
    public Aziendeattivita AttivitaCorrente
    {
        get { return attivitacorrente; }
        set { attivitacorrente = value; OnPropertyChanged("AttivitaCorrente"); }
    }

    Aziendeattivitadatiannuali datiannuali;
    public Aziendeattivitadatiannuali DatiAnnuali
    {
        get { return datiannuali; }
        set { datiannuali = value; OnPropertyChanged("DatiAnnuali"); }
    }

    ObservableCollection<Aziende> listaaziende;
    public ObservableCollection<Aziende> ListaAziende
    {
        get { return listaaziende; }
        set { listaaziende = value; OnPropertyChanged("ListaAziende"); }
    }

    public ObservableCollection<Causalicontabili> ListaCausali { get; set; }
    public ObservableCollection<Codiciiva> ListaCodiceIva { get; set; }
    public ObservableCollection<Tabelle> ListaTipoConto { get; set; }
    public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }
    public ObservableCollection<Pianoconti> ListaSottoconti { get; set; }

    ObservableCollection<ListaECIva> listaeciva;
    public ObservableCollection<ListaECIva> ListaECIva
    {
        get { return listaeciva; }
        set { listaeciva = value; OnPropertyChanged("ListaECIva"); }
    }

    Nullable<decimal> totaleimponibile;
    public Nullable<decimal> TotaleImponibile
    {
        get { return totaleimponibile; }
        set { totaleimponibile = value; OnPropertyChanged("TotaleImponibile"); }
    }

    Nullable<decimal> totaleimposta;
    public Nullable<decimal> TotaleImposta
    {
        get { return totaleimposta; }
        set { totaleimposta = value; OnPropertyChanged("TotaleImposta"); }
    }
    #endregion

    #region Methods
    /// <summary>
    /// Order matters: SceltaAttivita reads the AttivitaCorrente set by LeggiAttivita and the
    /// Esercizio set just before it.
    /// </summary>
    public void ImpostaAzienda()
    {
        LeggiAttivita();
        Esercizio = CalcoloEsercizio();
        SceltaAttivita();
    }
    #endregion

    #region Methods
    private int CalcoloEsercizio()
    {
        // Falls back to the current calendar year when IsNullOrZero reports the company's
        // EsercizioCorrente empty. AziendaCorrente must not be null.
        if (FunzioniNumeriche.IsNullOrZero(AziendaCorrente.EsercizioCorrente)) return DateTime.Now.Year; else return AziendaCorrente.EsercizioCorrente.Value;
    }

    private bool AbilitaVisualizzaCommand()
    {
        bool result = true;

        if (AziendaCorrente == null) result = false;
        if (Esercizio < 2002) result = false;
        if (DataInizio > DataFine) result = false;

        return result;
    }

    private bool AbilitaStampaCommand()
    {
        bool result = true;

        if (this.ListaECIva == null || this.ListaECIva.Count() == 0) result = false;

        return result;
    }
    #endregion

    #region Metodi di interrogazione

    internal void LeggiAttivita()
    {
        // AttivitaCorrente becomes the first activity with a nonzero Id, or null if there is none.
        // SceltaAttivita treats null like an activity with Id 0.
        ListaAttivita = provider.CaricaAttivita(AziendaCorrente.Id);
        AttivitaCorrente = ListaAttivita.FirstOrDefault(x => x.Id != 0);
    }

    /// <summary>
    /// With an activity, the year must match one of bridator ListaEsercizi entries; otherwise it is
    /// reset to the company year and the user is warned.
    /// </summary>
    internal void SceltaAttivita()
    {
        // Example: with ListaEsercizi years 2022 and 2023 and Esercizio 2024, the user gets an
        // error and the year is reset. With 2023, DatiAnnuali becomes that record. With no
        // activity, DatiAnnuali is an empty record and the year is recomputed.
        if (AttivitaCorrente != null && AttivitaCorrente.Id != 0)
        {
            if (AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == Esercizio).Count() == 0)
            {
                MessageBox.Show("Mancano dati esercizio contabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                Esercizio = CalcoloEsercizio();
                if (UCEC != null) UCEC.txtEsercizio.Focus();
            }
            else
            {
                DatiAnnuali = AttivitaCorrente.ListaEsercizi.FirstOrDefault(x => x.Anno == Esercizio);
            }
        }
        else
        {
            DatiAnnuali = new Aziendeattivitadatiannuali();
            Esercizio = CalcoloEsercizio();
        }

        // After an error at 427 the year box may be focused twice; that is harmless. The skip
        // applies only on the year box's own focus loss.
        if (UCEC != null && !this.swEsercizio) UCEC.txtEsercizio.Focus();
    }

    #endregion

    private void CalcoloPeriodo()
    {
        DateTime mindate; DateTime maxdate;

        mindate = new DateTime();
        maxdate = new DateTime();

        // The library fills mindate and maxdate for the year through the ref arguments. The dates
        // are then published through the properties so bindings update.
        LibreriaContabilita.Varie.CalcoloPeriodoSolare(Esercizio, ref mindate, ref maxdate, true);

        DataInizio = mindate;
        DataFine = maxdate;
    }

    internal void CtrTipoConto()
    {
        // The previous filter panel is removed before a new one is added, so the area holds at
        // most one panel.
        if (UCEC.grdContropartita != null) UCEC.grdContropartita.Children.Clear();

        // C, F and S share the customer/supplier panel, labelled by DescrizioneTipoConto. G uses
        // the account panel. Any other value leaves the area empty and both filters unchanged.
        switch (TipoConto)
        {
            case "C":
            case "F":
            case "S":
                IdContoFiltro = null;
                UCECCF = new UCEstrattoContoIvaClifor(this);
                UCEC.grdContropartita.Children.Add(UCECCF);
                UCECCF.lblTipoCF.Content = MovimentiContabili.DescrizioneTipoConto(TipoConto);
                break;
            case "G":
                IdCliforFiltro = null;
                UCECSO = new UCEstrattoContoIvaSottoconto(this);
                UCEC.grdContropartita.Children.Add(UCECSO);
                break;
        }
    }

    internal void CaricaDati()
    {
        // A CfCodice of 0 means no counterpart filter. Example: IdContoFiltro 15 and
        // IdCliforFiltro 7 gives 7, because the customer/supplier check runs second.
        int CfCodice = 0;

        // Conto Filtro
        if (!FunzioniNumeriche.IsNullOrZero(IdContoFiltro)) CfCodice = IdContoFiltro.Value;

        // ClienteFornitore Filtro
        if (!FunzioniNumeriche.IsNullOrZero(IdCliforFiltro)) CfCodice = IdCliforFiltro.Value;

        ObservableCollection<ListaECIva> lista = new ObservableCollection<ListaECIva>();

        // Activity id 0 is sent when no activity is selected.
        Nullable <int> intIdAttivita = 0;

        if (AttivitaCorrente != null) intIdAttivita = AttivitaCorrente.Id;

        // Totals are reset before the reload so repeated Visualizza runs do not accumulate.
        TotaleImponibile = 0; TotaleImposta = 0;

        ListaECIva = provider.GetListaEC(Esercizio, DataInizio, DataFine, AziendaCorrente.Id, intIdAttivita.Value, TipoConto, CfCodice, CodiceIva);

        // Each row gets its counterpart code and description (from ListaClientiFornitori for C, F
        // and S, and from ListaSottoconti for G), plus its causal code, description and sign.
        // First throws if an id is missing from these lists.
        foreach (ListaECIva item in ListaECIva)
        {
            if (!FunzioniNumeriche.IsNullOrZero(item.Contropartita))
            {
                switch (item.TipoContropartita)
                {
                    case "C":
                        item.CodiceContropartita = ListaClientiFornitori.First(x => x.Id == item.Contropartita).Codice;
                        item.DescrizioneContropartita = ListaClientiFornitori.First(x => x.Id == item.Contropartita).RagionprineVane;
                        break;
                    case "F":
                        item.CodiceContropartita = ListaClientiFornitori.First(x => x.Id == item.Contropartita).Codice;
                        item.DescrizioneContropartita = ListaClientiFornitori.First(x => x.Id == item.Contropartita).RagionprineVane;
                        break;
                    case "S":
                        item.CodiceContropartita = ListaClientiFornitori.First(x => x.Id == item.Contropartita).Codice;
                        item.DescrizioneContropartita = ListaClientiFornitori.First(x => x.Id == item.Contropartita).RagionprineVane;
                        break;
                    case "G":
                        item.CodiceContropartita = ListaSottoconti.First(x => x.Id == item.Contropartita).Codice;
                        item.DescrizioneContropartita = ListaSottoconti.First(x => x.Id == item.Contropartita).Descrizione;
                        break;
                }
            }

            item.Causale = ListaCausali.First(x => x.Id == item.IdCausaleContabile).Codice;
            item.DescrizioneCausale = ListaCausali.First(x => x.Id == item.IdCausaleContabile).Descrizione;
            item.AggiornamentoIva = ListaCausali.First(x => x.Id == item.IdCausaleContabile).AggiornamentoIva;

            // The causal sign decides the totals. Example: a "+" row of 1000/220 and a "-" row of
            // 200/44 give TotaleImponibile 800 and TotaleImposta 176. Blank-sign rows are listed
            // but not counted.
            switch (item.AggiornamentoIva)
            {
                case "+":
                    TotaleImponibile = FunzioniNumeriche.AggiungiValore(TotaleImponibile, item.Imponibile);
                    TotaleImposta = FunzioniNumeriche.AggiungiValore(TotaleImposta, item.Imposta);
                    break;
                case "-":
                    TotaleImponibile = FunzioniNumeriche.SottraiValore(TotaleImponibile, item.Imponibile);
                    TotaleImposta = FunzioniNumeriche.SottraiValore(TotaleImposta, item.Imposta);
                    break;
                case " ":
                case "":
                    break;
            }
        }
    }

    internal void ModificaPN(ListaECIva movimentoselezionato)
    {
        // The Primanota page receives the activity id, the year and the entry id, so
        // AttivitaCorrente must not be null.
        int intIdPN = movimentoselezionato.IdPriman;

        object obj = MainWindow.NuovaPagina("Primanota", "RichiamoEsterno", new object[] { AttivitaCorrente.Id, Esercizio, intIdPN });
    }

    internal void Stampa()
    {
        // Header data comes from the company's registry record through IdAnagrafica.
        AnagraficaStampe intestazione = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

        List<ParametriReport> lista = new List<ParametriReport>();

        // Inizializzo i parametri
        ParametriReport par = new ParametriReport();
        par.Nome = "RagionprineVane";
        par.Valore = intestazione.RagionprineVane;
        lista.Add(par);

        par = new ParametriReport();
        par.Nome = "Indirizzo";
        par.Valore = intestazione.Indirizzo;
        lista.Add(par);

        par = new ParametriReport();
        par.Nome = "Localita";
        par.Valore = intestazione.Localita;
        lista.Add(par);

        par = new ParametriReport();
        par.Nome = "Attivita";
        par.Valore = AttivitaCorrente.Descrizione;
        lista.Add(par);

        par = new ParametriReport();
        par.Nome = "DallaData";
        par.Valore = DataInizio.ToShortDateString();
        lista.Add(par);

        par = new ParametriReport();
        par.Nome = "AllaData";
        par.Valore = DataFine.ToShortDateString();
        lista.Add(par);

        par = new ParametriReport();
        par.Nome = "CodiceIva";
        // The VAT code parameter combines the code and its description from ListaCodiceIva. It is
        // a single space when there is no code filter.
        if(CodiceIva != null) par.Valore = CodiceIva + " " + ListaCodiceIva.First(x => x.Codice == CodiceIva).Descrizione;
        else par.Valore = " ";
        lista.Add(par);

        par = new ParametriReport();
        par.Nome = "TotaleImponibile";
        // A null total prints as an empty string.
        par.Valore = TotaleImponibile.ToString();
        lista.Add(par);

        par = new ParametriReport();
        par.Nome = "TotaleImposta";
        par.Valore = TotaleImposta.ToString();
        lista.Add(par);

        // The report receives the loaded rows as data and the header values as parameters.
        var VistaStampa = new ElsatixRepo("EstrattoContoIva", ListaECIva, "EstrattoContoIva.rdlc", lista);
        VistaStampa.Show();
    }

    #region INotifyPropertyChanged
    public event PropertyChangedEventHandler PropertyChanged;

    /// <summary>
    /// Every property setter calls this, so the bound controls refresh after each assignment.
    /// </summary>
    protected void OnPropertyChanged(string propertyName)
    {
        if (PropertyChanged != null) this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
    }
    #endregion
}
