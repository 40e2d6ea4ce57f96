/*
 * View model shared by the main consuntivo page and the data page. It holds the selected building,
 * year, allocation code and consuntivo rows, and it hands them to BilancioConsuntivoProvider for
 * loading, saving, deleting, calculating and reporting. Editing starts with NuovoDato or
 * ModificaDato, which set DatoCorrente and enable the fields; AggiornaDato or CancellaDato then
 * clear both. The reports collect header and footer text as ParametriReport entries and pass them
 * to ElsatixRepo together with an rdlc file name. Navigation between the two controls uses
 * ListaUC, which the hosting page must fill first.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using BilancioConsuntivo.DataAccess;
using BilancioConsuntivo.Model;
using System.Collections.ObjectModel;
using Main;
using Libreria;
using Libreria.GestioneTabelle;
using System.Windows.Controls;
using System.Collections;

namespace BilancioConsuntivo.VVModel;

public class BilancioConsuntivoVVM : INotifyPropertyChanged
{
    ObservableCollection<Aziende> listacondomini = null;
    /// <summary>
    /// Defaults to month 1. Riepilogo passes it to the provider together with swRegistraQuote.
    /// </summary>
    int meseregistrazione = 1;
    public Stack<UserControl> ListaUC;
    BilancioConsuntivoProvider provider;

    public ObservableCollection<Aziende> ListaCondomini
    {
        get { return listacondomini; }
        set { listacondomini = value; OnPropertyChanged("ListaCondomini"); }
    }

    Aziende condominiocorrente;
    public Aziende CondominioCorrente
    {
        get { return condominiocorrente; }
        // Picking a building whose id differs from the global current company updates that global
        // id and calls AggiornaUtenti. Selecting null, or the same building again, leaves global
        // state alone.
        set
        {
            condominiocorrente = value;
            OnPropertyChanged("CondominioCorrente");
            if (value != null && value.Id != InfoGlobali.IdAziendaCorrente)
            {
                InfoGlobali.IdAziendaCorrente = (short)value.Id;
                Main.DataAccess.CambioAziendaProvider provider = new Main.DataAccess.CambioAziendaProvider();
                provider.AggiornaUtenti();
            }
        }
    }

    Condominiscale scalacorrente;
    public Condominiscale ScalaCorrente
    {
        get { return scalacorrente; }
        set { scalacorrente = value; OnPropertyChanged("ScalaCorrente"); }
    }

    DateTime datastampa;
    public DateTime DataStampa
    {
        get { return datastampa; }
        set { datastampa = value; OnPropertyChanged("DataStampa"); }
    }

    int annocorrente;
    public int AnnoCorrente
    {
        get { return annocorrente; }
        set
        {
            annocorrente = value; OnPropertyChanged("AnnoCorrente");
        }
    }

    string codiceriparto;
    public string CodiceRiparto
    {
        get { return codiceriparto; }
        set { codiceriparto = value; OnPropertyChanged("CodiceRiparto"); }
    }

    ObservableCollection<Tabelle> listacodiciriparto;

    public ObservableCollection<Tabelle> ListaCodiciRiparto
    {
        get { return listacodiciriparto; }
        set { listacodiciriparto = value; OnPropertyChanged("ListaCodiciRiparto"); }
    }

    ObservableCollection<CondominiConsuntivo> listadatiConsuntivo;
    public ObservableCollection<CondominiConsuntivo> ListaDatiConsuntivo
    {
        get { return listadatiConsuntivo; }
        set { listadatiConsuntivo = value; OnPropertyChanged("ListaDatiConsuntivo"); }
    }

    bool abilitacampi;
    public bool AbilitaCampi
    {
        get { return abilitacampi; }
        set { abilitacampi = value; OnPropertyChanged("AbilitaCampi"); }
    }

    bool swregistraquote;
    public bool swRegistraQuote
    {
        get { return swregistraquote; }
        set { swregistraquote = value; OnPropertyChanged("swRegistraQuote"); }
    }

    public int MeseRegistrazione
    {
        get { return meseregistrazione; }
        set { meseregistrazione = value; OnPropertyChanged("MeseRegistrazione"); }
    }

    CondominiConsuntivo datocorrente;
    public CondominiConsuntivo DatoCorrente
    {
        get { return datocorrente; }
        set { datocorrente = value; OnPropertyChanged("DatoCorrente"); }
    }

    public event PropertyChangedEventHandler PropertyChanged;

    public BilancioConsuntivoVVM(BilancioConsuntivoProvider provider)
    {
        this.provider = provider;
        ListaCondomini = provider.CaricaCondomini();
        // Preselects the building only when a global company id is set. FirstOrDefault gives null
        // when no loaded building matches, and then no codes are loaded.
        if (!InfoGlobali.IdAziendaCorrente.IsNullOrZero())

            CondominioCorrente = ListaCondomini.FirstOrDefault(y => y.Id == InfoGlobali.IdAziendaCorrente);

        DataStampa = DateTime.Today.Date;
        AnnoCorrente = InfoGlobali.AnnoCorrente;
        if (CondominioCorrente != null)
            CaricaCodiciRiparto();
    }

    protected void OnPropertyChanged(string propertyName)
    {
        if (PropertyChanged != null)
            this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
    }

    internal void CaricaCodiciRiparto()
    {
        // Clears the chosen code before the list is replaced, so no code from the previous
        // building or year stays selected. CondominioCorrente must be non-null here.
        CodiceRiparto = null;
        ListaCodiciRiparto = provider.CaricaCodiciRiparto(CondominioCorrente.Id, AnnoCorrente);
    }

    internal void VediDatiConsuntivo()
    {
        if (CondominioCorrente == null) return;

        // A null or empty CodiceRiparto is passed on as is, leaving the filtering to the provider.
        ListaDatiConsuntivo = provider.CaricaDati(CondominioCorrente.Id, AnnoCorrente, CodiceRiparto);
        InfoPage.VediPage<UCBilancioConsuntivoDati>(ListaUC, this);
    }

    internal void NuovoDato()
    {
        // The new row is prefilled with the building id, year and, if one is chosen, the
        // allocation code. It enters ListaDatiConsuntivo only when AggiornaDato saves it.
        DatoCorrente = new Model.CondominiConsuntivo();
        DatoCorrente.IdCondominio = (short)CondominioCorrente.Id;
        DatoCorrente.Anno = AnnoCorrente;
        if (!string.IsNullOrEmpty(CodiceRiparto))
            DatoCorrente.CodiceRiparto = CodiceRiparto;
        AbilitaCampi = true;
    }

    internal void AggiornaDato()
    {
        // Without a table the save is skipped silently, and the fields stay enabled.
        if (DatoCorrente.IdTabella.IsNullOrZero()) return;

        // Id 0 marks a row not yet stored. Such a row is added to the list before saving, while
        // rows being modified are already in it.
        if (DatoCorrente.Id == 0)
            ListaDatiConsuntivo.Add(DatoCorrente);
        provider.AggiornaDato(DatoCorrente);
        // forza il refresh dei campi calcolati
        DatoCorrente.Tabella = CondominioCorrente.ListaTabelle.First(x => x.Id == DatoCorrente.IdTabella).Codice;
        DatoCorrente.Scala = DatoCorrente.IdScala.HasValue ? CondominioCorrente.ListaScale.First(x => x.Id == DatoCorrente.IdScala).Codice : string.Empty;
        AbilitaCampi = false;
        DatoCorrente = null;
    }

    internal void CancellaDato()
    {
        // No is the default button, and only an explicit Yes goes on.
        if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

        // An unsaved row was never added to the list, so it is just discarded.
        if (DatoCorrente.Id != 0)
        {
            provider.CancellaDato(DatoCorrente);
            ListaDatiConsuntivo.Remove(DatoCorrente);
        }
        AbilitaCampi = false;
        DatoCorrente = null;
    }


    internal void ModificaDato(CondominiConsuntivo dato)
    {
        // Edits the same instance that sits in the list, so changes show in the list before
        // saving.
        DatoCorrente = dato;
        AbilitaCampi = true;
    }

    internal void Stampa()
    {
        if (CondominioCorrente == null) return;

        // Reloads the rows first, so the report reflects stored data and not pending edits.
        ListaDatiConsuntivo = provider.CaricaDati(CondominioCorrente.Id, AnnoCorrente, CodiceRiparto);
        List<ParametriReport> lp = new List<ParametriReport>();
        lp.Add(new ParametriReport() { Nome = "Intestazione1", Valore = "Condominio: " + CondominioCorrente.RagionprineVane + " - " + CondominioCorrente.Indirizzo + " - " + CondominioCorrente.DescrizioneComune });
        ParametriReport pr = new ParametriReport() { Nome = "Intestazione2", Valore = "Bilancio consuntivo anno: " + AnnoCorrente.ToString() };
        // With code "A" the second header reads "Bilancio consuntivo anno: " plus the year,
        // followed by "   Causale: A".
        if (!string.IsNullOrEmpty(CodiceRiparto))
            pr.Valore += "   Causale: " + CodiceRiparto;
        lp.Add(pr);
        lp.Add(new ParametriReport() { Nome = "Piede", Valore = "Amm.re: " + CondominioCorrente.Amministratore });

        ElsatixRepo dr = new ElsatixRepo("BilancioConsuntivo", ListaDatiConsuntivo, "Bilancio.rdlc", lp);
        dr.Show();
    }

    internal void Riepilogo()
    {
        if (CondominioCorrente == null) return;
        // When quotas are to be registered, the user must confirm, with Yes as the default.
        // Otherwise the summary runs with no prompt.
        if (swRegistraQuote)
            if (MessageBox.Show("Confermi la registrazione delle quote per l'anno " + AnnoCorrente.ToString() + "?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;

        var lista = provider.CaricaDatiRiepilogo(CondominioCorrente, AnnoCorrente, CodiceRiparto, swRegistraQuote, MeseRegistrazione);
        List<ParametriReport> lp = new List<ParametriReport>();
        lp.Add(new ParametriReport() { Nome = "Intestazione1", Valore = "Condominio: " + CondominioCorrente.RagionprineVane + " - " + CondominioCorrente.Indirizzo + " - " + CondominioCorrente.DescrizioneComune });
        ParametriReport pr = new ParametriReport() { Nome = "Intestazione2", Valore = "Riepilogo riparto consuntivo per l'anno " + AnnoCorrente.ToString() };
        if (!string.IsNullOrEmpty(CodiceRiparto))
            pr.Valore += "   Causale: " + CodiceRiparto;
        lp.Add(pr);
        // Always emits Tabella1 to Tabella6. With four tables, 1 to 4 carry codes and 5 and 6 are
        // empty; tables past the sixth are not named.
        for (int i = 0; i < 6; i++)
        {
            string ss = string.Empty;
            if (i + 1 <= CondominioCorrente.ListaTabelle.Count())
                ss = CondominioCorrente.ListaTabelle[i].Codice;
            lp.Add(new ParametriReport() { Nome = "Tabella" + (i + 1).ToString(), Valore = ss });
        }
        lp.Add(new ParametriReport() { Nome = "Piede", Valore = "Amm.re: " + CondominioCorrente.Amministratore });

        // The summary report gets two data sources in this order: the summary rows, then the
        // building's tables.
        List<object> lo = new List<object>();
        lo.Add(lista);
        lo.Add(CondominioCorrente.ListaTabelle);
        ElsatixRepo dr = new ElsatixRepo("BilancioConsuntivo", lo, "Riepilogo.rdlc", lp, true);
        dr.Show();
    }

    internal void CalcoloMovimenti()
    {
        // Recomputes the movements through the provider, then reloads the rows so the list shows
        // the result.
        provider.CalcoloMovimenti(CondominioCorrente, AnnoCorrente, CodiceRiparto);
        ListaDatiConsuntivo = provider.CaricaDati(CondominioCorrente.Id, AnnoCorrente, CodiceRiparto);
    }
}
