/*
 * View-model for the withholding certificate screens. The constructor loads lookup lists and the
 * current company, works out the fiscal year filter and reads ListaCP. Aggiungi and Modifica set
 * CertificazioneCorrente and call VediPageGestione, which builds fresh commands and pushes the
 * edit page onto ListaUC. Saving, deleting and leaving all go through ChiudiPageGestione, which
 * pops the page, disposes the commands and reloads the list. LeggiClifor fills blank certificate
 * fields from 770 defaults. The two print methods turn ListaCP into report rows with named
 * parameters.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Certificazioni.DataAccess;
using Controlli.Command;

namespace Certificazioni.VVModel;

public class CertificazioniVVM : INotifyPropertyChanged
{
    /// <summary>
    /// Not assigned here; it is the page stack that VediPageGestione and ChiudiPageGestione hand to
    /// Libreria.InfoPage for pushing and popping the edit page.
    /// </summary>
    public Stack<UserControl> ListaUC;
    CertificazioniProvider provider;

    public UCCertificazioni UCCP;
    /// <summary>
    /// Not assigned here; LeggiClifor calls Focus on its txtDataDocumento, so it must be set before
    /// LeggiClifor runs.
    /// </summary>
    public UCCertificazioniGestione UCCPG;

    public event PropertyChangedEventHandler PropertyChanged;

    private GestioneAnagrafica.Model.Aziende aziendacorrente;
    private GestioneAnagrafica.Model.ClientiFornitori cliforcorrente;
    /// <summary>
    /// 770 defaults of the selected percipient, replaced on every LeggiClifor call that has a
    /// nonzero IdClifor.
    /// </summary>
    private Certificazioni.Model.Anagraficadati770 dati770;
    /// <summary>
    /// 770 defaults of the current company, cached by LeggiListaCertificazioni and used by
    /// LeggiClifor when TipoSoggetto is not "F".
    /// </summary>
    private Certificazioni.Model.Anagraficadati770 dati770azienda;
    private LibreriaContabilita.Model.Certificazioni certificazionecorrente;

    private ObservableCollection<GestioneAnagrafica.Model.Aziende> listaaziende;
    private ObservableCollection<LibreriaContabilita.Model.Certificazioni> listacp;

    /// <summary>
    /// Fiscal year used both to read certificates and as the year of new ones; the constructor sets
    /// it one below the company or global year.
    /// </summary>
    private int esercizioFiltro;
    private string tipopercipiente;
    /// <summary>
    /// Passed together with TipoPercipiente to GetCertificazioni; the constructor sets both to null
    /// before the first read.
    /// </summary>
    private int? idpercipiente;

    private Certificazioni.Model.StampaCertificazioniFiltri certificazionestampa;

    public DelegateCommand EsciCommand { get; private set; }
    public DelegateCommand AggiornaCommand { get; private set; }
    public DelegateCommand CancellaCommand { get; private set; }

    public LibreriaContabilita.Model.Dgcontabilita DgContabilita { get; set; }

    public GestioneAnagrafica.Model.Aziende AziendaCorrente
    {
        get
        {
            return aziendacorrente;
        }
        set
        {
            aziendacorrente = value;
            OnPropertyChanged("AziendaCorrente");
        }
    }
    public GestioneAnagrafica.Model.ClientiFornitori CliforCorrente
    {
        get
        {
            return cliforcorrente;
        }
        set
        {
            cliforcorrente = value;
            OnPropertyChanged("CliforCorrente");
        }
    }
    public Certificazioni.Model.Anagraficadati770 Dati770
    {
        get
        {
            return dati770;
        }
        set
        {
            dati770 = value;
            OnPropertyChanged("Dati770");
        }
    }
    public Certificazioni.Model.Anagraficadati770 Dati770Azienda
    {
        get
        {
            return dati770azienda;
        }
        set
        {
            dati770azienda = value;
            OnPropertyChanged("Dati770Azienda");
        }
    }
    public LibreriaContabilita.Model.Certificazioni CertificazioneCorrente
    {
        get
        {
            return certificazionecorrente;
        }
        set
        {
            certificazionecorrente = value;
            OnPropertyChanged("CertificazioneCorrente");
        }
    }

    public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoConto { get; set; }
    public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoPercipiente { get; set; }
    public ObservableCollection<GestioneAnagrafica.Model.Aziende> ListaAziende
    {
        get { return listaaziende; }
        set
        {
            listaaziende = value;
            OnPropertyChanged("ListaAziende");
        }
    }
    public ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori> ListaClientiFornitori { get; set; }
    public ObservableCollection<LibreriaContabilita.Model.Certificazioni> ListaCP
    {
        get { return listacp; }
        set
        {
            listacp = value;
            OnPropertyChanged("ListaCP");
        }
    }
    public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTributi { get; set; }
    public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaCausali770 { get; set; }
    public ObservableCollection<LibreriaContabilita.Model.Codiciiva> ListaCodiciIva { get; set; }


    public int EsercizioFiltro
    {
        get { return esercizioFiltro; }
        set
        {
            esercizioFiltro = value;
            OnPropertyChanged("EsercizioFiltro");
        }
    }
    public string TipoPercipiente
    {
        get { return tipopercipiente; }
        set
        {
            tipopercipiente = value;
            OnPropertyChanged("TipoPercipiente");
        }
    }
    public int? IdPercipiente
    {
        get { return idpercipiente; }
        set
        {
            idpercipiente = value;
            OnPropertyChanged("IdPercipiente");
        }
    }

    public Certificazioni.Model.StampaCertificazioniFiltri CertificazioneStampa
    {
        get { return certificazionestampa; }
        set
        {
            certificazionestampa = value;
            OnPropertyChanged("CertificazioneStampa");
        }
    }



    /// <summary>
    /// Loads the lookup tables, picks the fiscal year and reads the certificate list; the current
    /// company must exist, since bridator fields are read without a null check.
    /// </summary>
    public CertificazioniVVM(CertificazioniProvider provider)
    {
        this.provider = provider;

        DgContabilita = LibreriaContabilita.DataAccess.ArchiviProvider.GetDgContabilita();

        AziendaCorrente = provider.GetAzienda((int)Libreria.InfoGlobali.IdAziendaCorrente);

        ListaTributi = this.provider.CaricaCodiciF24();

        // The null-coded "Tutti" entry exists only in this list; ListaTipoPercipiente offers just
        // "C" and "F".
        ListaTipoConto = new ObservableCollection<Libreria.GestioneTabelle.Tabelle> {
            new Libreria.GestioneTabelle.Tabelle{Codice=null, Descrizione="Tutti" },
            new Libreria.GestioneTabelle.Tabelle{Codice="C", Descrizione="Clienti" },
            new Libreria.GestioneTabelle.Tabelle{Codice="F", Descrizione="Fornitori" },
        };

        ListaTipoPercipiente = new ObservableCollection<Libreria.GestioneTabelle.Tabelle> {
            new Libreria.GestioneTabelle.Tabelle{Codice="C", Descrizione="Clienti" },
            new Libreria.GestioneTabelle.Tabelle{Codice="F", Descrizione="Fornitori" },
        };

        ListaCausali770 = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(45, Libreria.GestioneTabelle.OrdineTabelle.Numerico);

        ListaCodiciIva = provider.GetCodiciIVA();

        ListaAziende = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAziende();

        ListaClientiFornitori = GestioneAnagrafica.DataAccess.RicercaClientiFornitoriProvider.GetClientiFornitori();

        // esercizio per filtrare le certificazioni
        if (Libreria.InfoGlobali.ModuloUtente == Libreria.Moduli.Contabilita)
            EsercizioFiltro = Libreria.InfoGlobali.AnnoCorrente;
        else
        {
            // Outside the Contabilita module, the company's EsercizioCorrente is preferred and the
            // global year is used only when it is null or zero; in either case a year Y ends up as
            // a filter of Y-1.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(AziendaCorrente.EsercizioCorrente))
            {
                EsercizioFiltro = (int)AziendaCorrente.EsercizioCorrente;
            }
            else
                EsercizioFiltro = Libreria.InfoGlobali.AnnoCorrente;
        }

        // l'esercizio fiscale è 1 in meno di quello aziendale
        EsercizioFiltro--;

        // Both filters are cleared before LeggiListaCertificazioni, which reads them.
        TipoPercipiente = null;
        IdPercipiente = null;

        LeggiListaCertificazioni();
    }

    public void LeggiListaCertificazioni()
    {
        // The company defaults are reloaded only when they are missing or belong to another
        // anagrafica, so repeated list reloads reuse the cached object.
        if (Dati770Azienda == null || Dati770Azienda.IdAnagrafica != AziendaCorrente.IdAnagrafica)
            Dati770Azienda = provider.GetDati770(AziendaCorrente.IdAnagrafica);

        // Assigning through the property raises the change notice, so bound lists pick up the new
        // collection.
        ListaCP = provider.GetCertificazioni(AziendaCorrente.Id, EsercizioFiltro, TipoPercipiente, IdPercipiente);
        foreach (LibreriaContabilita.Model.Certificazioni item in ListaCP)
        {
            // Certificates with IdClifor 0 keep their own name. Any other Id must exist in
            // ListaClientiFornitori, since First throws when nothing matches.
            if (item.IdClifor != 0)
                item.RagionprineVane = ListaClientiFornitori.First(x => x.Id == item.IdClifor).RagionprineVane;
        }
    }

    /// <summary>
    /// Save is enabled only when a certificate is selected and bridator own validation passes.
    /// </summary>
    bool AbilitaAggiornaCommand()
    {
        bool result = false;
        if (CertificazioneCorrente != null)
            result = CertificazioneCorrente.IsValid;

        return result;
    }
    /// <summary>
    /// Delete is enabled only for a selected certificate with a nonzero Id.
    /// </summary>
    bool AbilitaCancellaCommand()
    {
        bool result = true;
        if (CertificazioneCorrente == null || CertificazioneCorrente.Id == 0)
            result = false;
        return result;
    }

    public void Aggiungi()
    {
        // The new certificate is tied to the current company and the filter year, so it belongs to
        // the list that is reloaded after saving.
        CertificazioneCorrente = new LibreriaContabilita.Model.Certificazioni();
        CliforCorrente = new GestioneAnagrafica.Model.ClientiFornitori();
        CertificazioneCorrente.IdAzienda = (short)AziendaCorrente.Id;
        CertificazioneCorrente.Esercizio = EsercizioFiltro;
        // Defaulting to "F" makes LeggiClifor take the percipient's own 770 data rather than the
        // company's.
        CertificazioneCorrente.TipoSoggetto = "F";

        VediPageGestione();
    }
    /// <summary>
    /// A null selection is ignored. Otherwise the certificate's IdClifor must be found in
    /// ListaClientiFornitori, or First throws.
    /// </summary>
    public void Modifica(object certificazioneselezionata)
    {
        if (certificazioneselezionata != null)
        {
            CertificazioneCorrente = (LibreriaContabilita.Model.Certificazioni)certificazioneselezionata;
            CliforCorrente = ListaClientiFornitori.First(x => x.Id == CertificazioneCorrente.IdClifor);

            VediPageGestione();
        }
    }

    public void Cancella()
    {
        // A certificate linked to a Prima nota entry (nonzero IdPrimaNota) cannot be deleted; the
        // method warns and leaves the page open.
        if (!Libreria.FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.IdPrimaNota))
        {
            MessageBox.Show("Certificazione collegata con registrazione Prima nota, Cancellazione non possibile", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
            return;
        }
        // The dialog defaults to No, so only an explicit Yes goes on to delete.
        if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
            return;

        // After deleting, ChiudiPageGestione reloads ListaCP so the removed certificate
        // disappears.
        LibreriaContabilita.MovimentiContabili.CancellaCertificazione(CertificazioneCorrente.Id);

        ChiudiPageGestione();
    }

    internal void AggiornaCertificazione()
    {
        // The same Prima nota guard as in Cancella. Here it blocks saving, and the edit page stays
        // open.
        if (!Libreria.FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.IdPrimaNota))
        {
            MessageBox.Show("Certificazione collegata con registrazione Prima nota, Modifica non possibile", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
            return;
        }

        // The page is closed and the list reloaded only after the save call returns.
        LibreriaContabilita.MovimentiContabili.AggiornaCertificazione(CertificazioneCorrente);

        ChiudiPageGestione();
    }

    /// <summary>
    /// Closes the page without saving; the list is still reloaded by ChiudiPageGestione.
    /// </summary>
    public void Esci()
    {
        ChiudiPageGestione();
    }

    /// <summary>
    /// Called with CertificazioneCorrente set. When IdClifor is 0, it only moves focus to the
    /// document date.
    /// </summary>
    internal void LeggiClifor()
    {
        if (CertificazioneCorrente.IdClifor != 0)
        {
            CliforCorrente = ListaClientiFornitori.First(x => x.Id == CertificazioneCorrente.IdClifor);

            // Dati770 starts as an empty object. The "F" branch replaces it with the provider
            // result, and for other subject types it stays empty.
            Dati770 = new Model.Anagraficadati770();

            if (CertificazioneCorrente.TipoSoggetto == "F")
            {
                Dati770 = provider.GetDati770(CliforCorrente.IdAnagrafica);

                // Each field is filled only when blank or zero, so values already typed are kept.
                // For example, a PercentualeRitenutaAcconto of 0 with a default of 20 becomes 20,
                // while 15 stays 15.
                if (string.IsNullOrEmpty(CertificazioneCorrente.Tributo))
                    CertificazioneCorrente.Tributo = Dati770.CodiceTributo;
                if (string.IsNullOrEmpty(CertificazioneCorrente.Causale))
                    CertificazioneCorrente.Causale = Dati770.CausalePagamento;
                if (Libreria.FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.BaseImponibile))
                    CertificazioneCorrente.BaseImponibile = Dati770.BaseImponibile;
                if (Libreria.FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.PercentualeRitenutaAcconto))
                    CertificazioneCorrente.PercentualeRitenutaAcconto = Dati770.RitenutaAcconto;
                if (Libreria.FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.PercentualeContributoCassa))
                    CertificazioneCorrente.PercentualeContributoCassa = Dati770.ContributoCassaPrevidenza;
                if (string.IsNullOrEmpty(CertificazioneCorrente.CodiceIva))
                    CertificazioneCorrente.CodiceIva = Dati770.IdCodiciIva;
                if (string.IsNullOrEmpty(CertificazioneCorrente.CodiceIvaSpeseAnticipate))
                    CertificazioneCorrente.CodiceIvaSpeseAnticipate = Dati770.CodiciIvaSpeseAnticipate;
                if (Libreria.FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.BaseImponibileEnasarco))
                    CertificazioneCorrente.BaseImponibileEnasarco = Dati770.BaseImponibileEnasarco;
                if (Libreria.FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.PercentualeEnasarco))
                    CertificazioneCorrente.PercentualeEnasarco = Dati770.Enasarco;
            }
            else
            {
                // Same fill rules, but the source is the company defaults cached by
                // LeggiListaCertificazioni, which the constructor has already run.
                if (string.IsNullOrEmpty(CertificazioneCorrente.Tributo))
                    CertificazioneCorrente.Tributo = Dati770Azienda.CodiceTributo;
                if (string.IsNullOrEmpty(CertificazioneCorrente.Causale))
                    CertificazioneCorrente.Causale = Dati770Azienda.CausalePagamento;
                if (Libreria.FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.BaseImponibile))
                    CertificazioneCorrente.BaseImponibile = Dati770Azienda.BaseImponibile;
                if (Libreria.FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.PercentualeRitenutaAcconto))
                    CertificazioneCorrente.PercentualeRitenutaAcconto = Dati770Azienda.RitenutaAcconto;
                if (Libreria.FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.PercentualeContributoCassa))
                    CertificazioneCorrente.PercentualeContributoCassa = Dati770Azienda.ContributoCassaPrevidenza;
                if (string.IsNullOrEmpty(CertificazioneCorrente.CodiceIva))
                    CertificazioneCorrente.CodiceIva = Dati770Azienda.IdCodiciIva;
                if (string.IsNullOrEmpty(CertificazioneCorrente.CodiceIvaSpeseAnticipate))
                    CertificazioneCorrente.CodiceIvaSpeseAnticipate = Dati770Azienda.CodiciIvaSpeseAnticipate;
                if (Libreria.FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.BaseImponibileEnasarco))
                    CertificazioneCorrente.BaseImponibileEnasarco = Dati770Azienda.BaseImponibileEnasarco;
                if (Libreria.FunzioniNumeriche.IsNullOrZero(CertificazioneCorrente.PercentualeEnasarco))
                    CertificazioneCorrente.PercentualeEnasarco = Dati770Azienda.Enasarco;
            }
        }
        UCCPG.txtDataDocumento.Focus();
    }

    /// <summary>
    /// Asks for a month and prints the certificates of ListaCP whose document date falls in it.
    /// </summary>
    internal void StampaElenco()
    {
        // The prompt is prefilled with the current month only in the Contabilita module; otherwise
        // it starts at 0.
        int mese = 0;

        if (Libreria.InfoGlobali.ModuloUtente == Libreria.Moduli.Contabilita)
            mese = Libreria.InfoGlobali.MeseCorrente;

        Controlli.InputBox selmese = new Controlli.InputBox("Inserisci il mese", mese, Controlli.TipoTexbox.Intero, 2);
        selmese.ShowDialog();

        // An empty answer cancels the print.
        if (string.IsNullOrEmpty(selmese.Valore.ToString()))
            return;
        mese = selmese.ValoreIntero;

        ObservableCollection<Certificazioni.Model.StampaElenco> sd = new ObservableCollection<Certificazioni.Model.StampaElenco>();

        // Only the month of DataDocumento is compared, so 0 or a value above 12 matches nothing
        // and gives an empty report.
        foreach (LibreriaContabilita.Model.Certificazioni item in ListaCP.Where(x => x.DataDocumento.Month == mese))
        {
            Certificazioni.Model.StampaElenco sc = new Model.StampaElenco();
            
            sc.Tributo = item.Tributo;            
            sc.Percipiente = item.RagionprineVane;

            sc.DataDocumento = item.DataDocumento;
            sc.Compenso = item.CorrispettivoLordo;
            sc.Ritenuta = item.RitenutaAcconto;

            sd.Add(sc);
        }

        List<Main.ParametriReport> Lista = new List<Main.ParametriReport>();
        Main.ParametriReport pr = new Main.ParametriReport();
        pr.Nome = "MeseElenco";
        // The header is the month description, "/", and the filter year as four digits.
        pr.Valore = Libreria.InfoGlobali.DescrizioneMese(mese) + "/" + EsercizioFiltro.ToString("0000");
        Lista.Add(pr);

        Main.ElsatixRepo dr = new Main.ElsatixRepo("Certificazioni", sd, "CertificazioniElenco.rdlc", Lista);
        dr.ShowDialog();
    }

    /// <summary>
    /// Opens the print-filter dialog on this view-model, then prints the certificates in ListaCP
    /// whose percipient code lies in the chosen range.
    /// </summary>
    internal void StampaCertificazioni()
    {
        // The defaults span codes 1 to 999999 and today's date; the dialog can change them through
        // CertificazioneStampa.
        CertificazioneStampa = new Model.StampaCertificazioniFiltri();
        CertificazioneStampa.PercipienteInizio = 1;
        CertificazioneStampa.PercipienteFine = 999999;
        CertificazioneStampa.DataStampa = DateTime.Today;

        WPFCertificazioniStampa wpfs = new WPFCertificazioniStampa(this);
        // The print goes ahead with whatever values the dialog leaves in CertificazioneStampa.
        wpfs.ShowDialog();

        ObservableCollection<Certificazioni.Model.StampaCertificazioni> sd = new ObservableCollection<Certificazioni.Model.StampaCertificazioni>();

        foreach (LibreriaContabilita.Model.Certificazioni item in ListaCP)
        {
            // Every listed certificate needs a matching client or supplier, since First throws
            // otherwise.
            GestioneAnagrafica.Model.ClientiFornitori clifor = ListaClientiFornitori.First(x => x.Id == item.IdClifor);

            // Both ends of the code range are inclusive.
            if (clifor.Codice >= CertificazioneStampa.PercipienteInizio && clifor.Codice <= CertificazioneStampa.PercipienteFine)
            {

                Certificazioni.Model.StampaCertificazioni sc = new Certificazioni.Model.StampaCertificazioni();

                ScriviPercipiente(sc, clifor);

                sc.DataDocumento = item.DataDocumento;
                sc.NumeroDocumento = item.NumeroDocumento;
                sc.Tributo = item.Tributo;
                sc.Causale = item.Causale;

                sc.Compenso = item.Onorario;
                // The printed fee is Onorario combined with AltreSpese through AggiungiValore.
                sc.Compenso = Libreria.FunzioniNumeriche.AggiungiValore(sc.Compenso, item.AltreSpese);

                sc.Imposta = item.Imposta;
                sc.Rimborso = item.Rimborsi;
                sc.Lordo = item.CorrispettivoLordo;

                sc.Imponibile = item.ImponibileRitenuta;
                sc.PercentualeRitenuta = item.PercentualeRitenutaAcconto;
                sc.Ritenuta = item.RitenutaAcconto;

                // A null or zero amount paid marks the row with "*" and leaves the paid amount and
                // payment date unset.
                if (Libreria.FunzioniNumeriche.IsNullOrZero(item.ImportoVersato))
                    sc.swPagato = "*";
                else
                {
                    sc.swPagato = string.Empty;
                    sc.ImportoPagato = item.ImportoVersato;
                    sc.DataVersamento = item.DataVersamento;
                }

                sc.Contributiprevidenziali = item.ContributoCassa + item.Enasarco;

                sd.Add(sc);
            }
        }

        // Rows are sorted by percipient code, then by document date, then by document number.
        sd = new ObservableCollection<Model.StampaCertificazioni>(sd.OrderBy(x => x.CodiceCliFor).ThenBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento));

        List<Main.ParametriReport> Lista = new List<Main.ParametriReport>();
        Main.ParametriReport pr = new Main.ParametriReport();
        pr.Nome = "Esercizio";
        pr.Valore = EsercizioFiltro.ToString("0000");
        Lista.Add(pr);
        Main.ParametriReport pr1 = new Main.ParametriReport();
        pr1.Nome = "Azienda";
        // The company code is printed as four digits, so 7 becomes "0007".
        pr1.Valore = AziendaCorrente.Codice.ToString("0000");
        Lista.Add(pr1);
        Main.ParametriReport pr2 = new Main.ParametriReport();
        pr2.Nome = "DataStampa";
        pr2.Valore = CertificazioneStampa.DataStampa.ToShortDateString();
        Lista.Add(pr2);

        // Adds the company's name, address, locality and tax code to the same parameter list.
        ScriviAzienda(Lista);

        Main.ElsatixRepo dr = new Main.ElsatixRepo("Certificazioni", sd, "CertificazioniStampa.rdlc", Lista);
        dr.ShowDialog();
    }

    /// <summary>
    /// Appends the RagionprineVane, Indirizzo, Localita and CodiceFiscale parameters for the
    /// current company's anagrafica.
    /// </summary>
    private void ScriviAzienda(List<Main.ParametriReport> listaparametri)
    {
        Main.ParametriReport pr = new Main.ParametriReport();
        pr.Nome = "RagionprineVane";
        pr.Valore = AziendaCorrente.RagionprineVane;
        listaparametri.Add(pr);

        GestioneAnagrafica.Model.Anagrafica anaCliFor = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrente.IdAnagrafica);

        string codicecomune = string.Empty;
        string cap = string.Empty;
        string indirizzo = string.Empty;
        // The domicile address wins when bridator municipality is set; otherwise the registered address
        // is used.
        if (!string.IsNullOrEmpty(anaCliFor.ComuneDomicilio))
        {
            codicecomune = anaCliFor.ComuneDomicilio;
            if (anaCliFor.CapDomicilio.HasValue)
                cap = anaCliFor.CapDomicilio.Value.ToString("00000");
            indirizzo = anaCliFor.IndirizzoDomicilio;
        }
        else
        {
            codicecomune = anaCliFor.ComuneLegale;
            if (anaCliFor.CapLegale != null)
                cap = anaCliFor.CapLegale;
            indirizzo = anaCliFor.IndirizzoLegale;
        }

        // When no municipality matches, the Localita parameter is still added but left without a
        // value.
        GestioneAnagrafica.Model.Comuni comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == codicecomune);

        Main.ParametriReport pr3 = new Main.ParametriReport();
        pr3.Nome = "Indirizzo";
        pr3.Valore = indirizzo;
        listaparametri.Add(pr3);
        Main.ParametriReport pr4 = new Main.ParametriReport();
        pr4.Nome = "Localita";
        if (comune != null)
            pr4.Valore = cap + " " + comune.Descrizione.Trim() + " " + Libreria.FunzioniStringhe.PadRight((codicecomune.Substring(0, 1) == "Z") ? "" : "(" + comune.CodiceAuto + ")", 4);
        listaparametri.Add(pr4);

        Main.ParametriReport pr5 = new Main.ParametriReport();
        pr5.Nome = "CodiceFiscale";
        pr5.Valore = AziendaCorrente.CodiceFiscale;
        listaparametri.Add(pr5);
    }

    /// <summary>
    /// Fills a certificate print row with the percipient's code, name, address, locality, tax code
    /// and birth data.
    /// </summary>
    private void ScriviPercipiente(Certificazioni.Model.StampaCertificazioni sc, GestioneAnagrafica.Model.ClientiFornitori clifor)
    {
        sc.CodiceCliFor = clifor.Codice;
        sc.RagionprineVane = clifor.RagionprineVane;

        GestioneAnagrafica.Model.Anagrafica anaperce = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(clifor.IdAnagrafica);

        string codicecomune = string.Empty;
        string cap = string.Empty;
        string indirizzo = string.Empty;
        // Same address choice as ScriviAzienda: the domicile is used when its municipality is set,
        // otherwise the legal address.
        if (!string.IsNullOrEmpty(anaperce.ComuneDomicilio))
        {
            codicecomune = anaperce.ComuneDomicilio;
            if (anaperce.CapDomicilio.HasValue)
                cap = anaperce.CapDomicilio.Value.ToString("00000");
            indirizzo = anaperce.IndirizzoDomicilio;
        }
        else
        {
            codicecomune = anaperce.ComuneLegale;
            if (anaperce.CapLegale != null)
                cap = anaperce.CapLegale;
            indirizzo = anaperce.IndirizzoLegale;
        }

        // With no matching municipality, Localita stays unset on the row.
        GestioneAnagrafica.Model.Comuni comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == codicecomune);

        sc.Indirizzo = indirizzo;
        if (comune != null)
            sc.Localita = cap + " " + comune.Descrizione.Trim() + " " + Libreria.FunzioniStringhe.PadRight((codicecomune.Substring(0, 1) == "Z") ? "" : "(" + comune.CodiceAuto + ")", 4);

        sc.CodiceFiscale = clifor.CodiceFiscale;
        //se non c'è il cod.fiscale mettiamo la partita iva
        if (string.IsNullOrEmpty(clifor.CodiceFiscale)) 
            sc.CodiceFiscale = clifor.PartitaIva;

        // The birth date is copied only when present, and the birth place only when found in the
        // birth list.
        if (anaperce.DataNascita.HasValue)
            sc.DataNascita = anaperce.DataNascita;

        // The birth place is looked up in bridator own municipality list, separate from the one used
        // for addresses.
        if (anaperce.LuogoNascita != null)
        {
            GestioneAnagrafica.Model.Comuni comunenascita = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == anaperce.LuogoNascita);
            if (comunenascita != null)
                sc.LuogoNascita = comunenascita.Descrizione.Trim() + " " + Libreria.FunzioniStringhe.PadRight((anaperce.LuogoNascita.Substring(0, 1) == "Z") ? "" : "(" + comunenascita.CodiceAuto + ")", 4);
        }
    }

    /// <summary>
    /// Pops the edit page, disposes bridator commands and reloads the list so saved or deleted changes
    /// show up.
    /// </summary>
    private void ChiudiPageGestione()
    {
        Libreria.InfoPage.EsciPage(ListaUC);

        // The commands are rebuilt by VediPageGestione each time the page opens, so every open
        // must be paired with exactly one close.
        EsciCommand.Dispose();
        AggiornaCommand.Dispose();
        CancellaCommand.Dispose();

        LeggiListaCertificazioni();
    }
    /// <summary>
    /// Builds new commands and pushes the edit page onto ListaUC, passing this view-model.
    /// </summary>
    public void VediPageGestione()
    {
        // The CanExecute delegates read CertificazioneCorrente at each query, so enablement
        // follows the current selection and its IsValid.
        EsciCommand = new DelegateCommand((o) => Esci(), (o) => true);
        AggiornaCommand = new DelegateCommand((o) => AggiornaCertificazione(), (o) => AbilitaAggiornaCommand());
        CancellaCommand = new DelegateCommand((o) => Cancella(), (o) => AbilitaCancellaCommand());
        Libreria.InfoPage.VediPage<UCCertificazioniGestione>(ListaUC, this);
    }

    /// <summary>
    /// The setters pass their property names as string literals, so renaming a property needs the
    /// literal changed as well.
    /// </summary>
    protected void OnPropertyChanged(string propertyName)
    {
        if (PropertyChanged != null)
            PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
    }
}
