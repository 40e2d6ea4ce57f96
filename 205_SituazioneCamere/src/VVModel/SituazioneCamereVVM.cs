/*
 * Drives the room-status print page. The constructor loads the structure list through the
 * provider, selects the first entry and reads the hotel's general data. It then creates the two
 * always-enabled commands and sets the default options. StampaDati queries the rows for the chosen
 * structure and working date using the four flags, builds two report headings, and numbers the
 * rows into a grid for the box layouts. It then opens the matching ElsatixRepo report as a modal
 * dialog. swCaselle and swCaselleA3 exclude each other, so at most one box layout is active at a
 * time.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;
using Controlli.Command;
using SituazioneCamere.Model;
using SituazioneCamere.DataAccess;
using Main;
using Libreria;

namespace SituazioneCamere.VVModel
{
    public class SituazioneCamereVVM : ZENRELORModel
    {
        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }

        SituazioneCamereProvider provider;

        /// <summary>
        /// DataLavoro from this object feeds both the provider query and the second heading, so
        /// both use the same date.
        /// </summary>
        public LibreriaHotel.Model.Obvitix DatiGeneraliHotel { get; set; }

        ObservableCollection<Strutturericettive> listastrutture;
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get { return listastrutture; }
            set
            {
                listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }

        Strutturericettive strutturacorrente;
        /// <summary>
        /// StampaDati reads Id and Descrizione from this property, so setting it to null makes
        /// printing throw a NullReferenceException.
        /// </summary>
        public Strutturericettive StrutturaCorrente
        {
            get { return strutturacorrente; }
            set
            {
                strutturacorrente = value;
                OnPropertyChanged("StrutturaCorrente");
            }
        }

        ObservableCollection<Model.SituazioneCamere> dati;
        public ObservableCollection<Model.SituazioneCamere> Dati
        {
            get { return dati; }
            set
            {
                dati = value;
                OnPropertyChanged("Dati");
            }
        }

        bool swcaselle;
        public bool swCaselle
        {
            get { return swcaselle; }
            set
            { swcaselle = value;
                OnPropertyChanged("swCaselle");
                // Setting either box flag to true clears the other. Setting one to false leaves
                // the other unchanged, so both can be false, which selects the plain list report.
                // The nested setter call does not loop, because it assigns false.
                if (swCaselle == true)
                    if (swCaselleA3 == true)
                        swCaselleA3 = false;
            }
        }

        bool swcasellea3;
        public bool swCaselleA3
        {
            get { return swcasellea3; }
            set
            {
                swcasellea3 = value;
                OnPropertyChanged("swCaselleA3");
                if (swCaselleA3 == true)
                    if (swCaselle == true)
                        swCaselle = false;
            }
        }

        /// <summary>
        /// This flag only reaches the provider query; the report choice below does not use it.
        /// </summary>
        bool swvuota;
        public bool swVuota
        {
            get { return swvuota;}
            set
            { swvuota = value;
                OnPropertyChanged("swVuota");
            }
        }

                bool swpreparazionecamera;
                public bool swPreparazioneCamera
                {
                    get { return swpreparazionecamera; }
                    set
                    {
                        swpreparazionecamera = value;
                        OnPropertyChanged("swPreparazioneCamera");
                    }
                }

                /// <summary>
                /// Order matters here: ListaStrutture must be loaded before index 0 is read, and an
                /// empty list throws ArgumentOutOfRangeException.
                /// </summary>
                public SituazioneCamereVVM(SituazioneCamereProvider provider)
        {
            this.provider = provider;
            this.ListaStrutture = this.provider.CaricaStrutture();
            this.StrutturaCorrente = this.ListaStrutture[0];
            this.DatiGeneraliHotel = LibreriaHotel.VarieHotel.GetObviTix();

            this.StampaCommand = new DelegateCommand(o => StampaDati(), o => true);
            this.EsciCommand = new DelegateCommand(o => Libreria.InfoGlobali.ChiudiPagina("SituazioneCamere"), o => true);

            // This compares LicenzaUso with the literal string "733". Any other value leaves
            // swPreparazioneCamera at its default of false.
            if (Libreria.InfoGlobali.LicenzaUso == "733") swPreparazioneCamera = true;
            
            // This is set last, so the page opens with the four-column box layout selected.
            swCaselle = true;
        }

        public void StampaDati()
        {
            // Dati is replaced on every print, so the grid numbering below always starts again
            // from row 1.
            Dati = provider.GetDatiStampa(StrutturaCorrente.Id,DatiGeneraliHotel.DataLavoro, swCaselle,swCaselleA3,swVuota,swPreparazioneCamera);
            List<ParametriReport> par = new List<ParametriReport>();
            ParametriReport pr = new ParametriReport();
            pr.Nome = "Intestazione1";
            pr.Valore = "Struttura ricettiva " + StrutturaCorrente.Descrizione;
            par.Add(pr);
            pr = new ParametriReport();
            pr.Nome = "Intestazione2";
            pr.Valore = "Stampa situazione camere del " + DatiGeneraliHotel.DataLavoro.ToShortDateString();
            par.Add(pr);

            ElsatixRepo elsatix = null;
            // With neither flag set, the rows keep the Colonna and Riga values they came with and
            // go to the plain list report.
            if (!swCaselle && !swCaselleA3)
                elsatix = new ElsatixRepo("SituazioneCamere", Dati, "SituazioneCamere.rdlc", par);
            else
                if (swCaselle)
                {
                    // The grid wraps at four columns. Items 1 to 4 get row 1, columns 1 to 4, and
                    // item 5 starts row 2 at column 1.
                    int colonna = 1; int riga = 1;
                    foreach (var item in Dati)
                    {
                        item.Colonna = colonna;
                        item.Riga = riga;
                        colonna++;
                        if (colonna == 5)
                        {
                            colonna = 1;
                            riga++;
                        }
                    }
                    elsatix = new ElsatixRepo("SituazioneCamere", Dati, "SituazioneCamereCaselle.rdlc", par);
                }
                else
                {
                    // The A3 layout wraps at nine columns. Item 10 is the first item on row 2, at
                    // column 1.
                    int colonna = 1; int riga = 1;
                    foreach (var item in Dati)
                    {
                        item.Colonna = colonna;
                        item.Riga = riga;
                        colonna++;
                        if (colonna == 10)
                        {
                            colonna = 1;
                            riga++;
                        }
                    }
                    elsatix = new ElsatixRepo("SituazioneCamere", Dati, "SituazioneCamereCaselleA3.rdlc", par);
                }
            // ShowDialog blocks until the report window closes.
            elsatix.ShowDialog();
                       
        }

    }
}
