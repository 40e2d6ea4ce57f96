/*
 * Holds one authorization header tied to IdAziendeEnti. It carries the type, year and month,
 * number, payment and contribution flags, a Libreria.GestioneTabelle.Tabelle value in
 * TipoContributo, totals, fund and Covid fields, a group of SR41 fields, and two child
 * collections, AutorizzazioneCIGDettaglio and ListaSR41. Every property stores into a private
 * field and then calls OnPropertyChanged with its own name. Several properties carry LunghezzaMax
 * or CifreIntere with a number; the setters never check those numbers themselves. Nothing here
 * links the totals or the SR41 fields to the child collections.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
#nullable disable

namespace AutorizzazioniCIG.Model
{
    public class Autorizzazionicig : ZENRELORModel
    {
        private int id;
        private int idaziendeenti;
        private string tipo;
        /// <summary>
        /// anno is short and mese is byte, unlike the int Anno and Mese of AppoggioEventi and
        /// Autorizzazionecigdettaglio. Copying from those needs an explicit cast, and an unchecked
        /// cast of 300 to byte wraps to 300 - 256 = 44.
        /// </summary>
        private short anno;
        private byte mese;
        private string numeroautorizzazione;
        private bool? swpagamentodiretto;
        /// <summary>
        /// swContributoAddizionale, swDlgs1482015 and swContributoAddizionaleDlgs1482015 are three
        /// separate bool? fields; setting one changes neither of the others nor
        /// ContributoAddizionaleDlgs1482015.
        /// </summary>
        private bool? swcontributoaddizionale;
        private bool? swdlgs1482015;
        private short? contributoaddizionaledlgs1482015;
        /// <summary>
        /// Nothing here creates either child collection, so both read null until a whole collection
        /// is assigned through its setter.
        /// </summary>
        private ObservableCollection<Model.Autorizzazionecigdettaglio> autorizzazionecigdettaglio;
        private bool? swcontributoaddizionaledlgs1482015;
        /// <summary>
        /// Holds whatever Tabelle reference is assigned; this class neither copies it nor reads
        /// anything from it.
        /// </summary>
        private Libreria.GestioneTabelle.Tabelle tipocontributo;
        /// <summary>
        /// Totals are stored, not computed from the child collections, so adding lines leaves them
        /// as they were. TotaleOre is int while detail Ore is decimal: hours of 7.5 + 7.5 + 4.25 =
        /// 19.25 need an explicit cast to be stored, which drops the .25 and leaves 19.
        /// </summary>
        private int totaledipendenti;
        private int totaleore;
        private string tipofondo;
        /// <summary>
        /// swCovid19 and TipoCovid are independent, so clearing the flag does not clear TipoCovid.
        /// </summary>
        private bool? swcovid19;
        private string tipocovid;
        /// <summary>
        /// All SR41 header fields are nullable, so an authorization can exist with none of them
        /// filled, and SR41DataInizio and SR41DataFine are not checked against each other.
        /// </summary>
        private int? sr41sedeinps;
        private DateTime? sr41dataautorizzazione;
        private string sr41orariooperai;
        private string sr41orarioimpiegati;
        private DateTime? sr41datainizio;
        private DateTime? sr41datafine;
        private ObservableCollection<Autorizzazionicigsr41> listasr41;
        private bool? swuniemenscig;

        public int Id 
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdAziendeEnti 
        {
            get => idaziendeenti;
            set
            {
                idaziendeenti = value;
                OnPropertyChanged("IdAziendeEnti");
            }
        }

        [LunghezzaMax(1)]
        public string Tipo 
        {
            get => tipo;
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        [CifreIntere(4)]
        public short Anno 
        {
            get => anno;
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }


        [CifreIntere(2)]
        public byte Mese 
        {
            get => mese;
            set
            {
                mese = value;
                OnPropertyChanged("Mese");
            }
        }


        [LunghezzaMax(16)]
        public string NumeroAutorizzazione
        {
            get => numeroautorizzazione;
            set
            {
                numeroautorizzazione = value;
                OnPropertyChanged("NumeroAutorizzazione");
            }
        }

        public bool? swPagamentoDiretto 
        {
            get => swpagamentodiretto;
            set
            {
                swpagamentodiretto = value;
                OnPropertyChanged("swPagamentoDiretto");
            }
        }

        public bool? swContributoAddizionale 
        {
            get => swcontributoaddizionale;
            set
            {
                swcontributoaddizionale = value;
                OnPropertyChanged("swContributoAddizionale");
            }
        }
        public bool? swDlgs1482015 
        {
            get => swdlgs1482015;
            set
            {
                swdlgs1482015 = value;
                OnPropertyChanged("swDlgs1482015");
            }
        }

        [CifreIntere(2)]
        public short? ContributoAddizionaleDlgs1482015 
        {
            get => contributoaddizionaledlgs1482015;
            set
            {
                contributoaddizionaledlgs1482015 = value;
                OnPropertyChanged("ContributoAddizionaleDlgs1482015");
            }
        }

        /// <summary>
        /// Replacing the collection calls OnPropertyChanged("AutorizzazioneCIGDettaglio"); adding
        /// or removing lines on the same ObservableCollection raises only its own
        /// CollectionChanged.
        /// </summary>
        public ObservableCollection<Model.Autorizzazionecigdettaglio> AutorizzazioneCIGDettaglio 
        {
            get => autorizzazionecigdettaglio;
            set
            {
                autorizzazionecigdettaglio = value;
                OnPropertyChanged("AutorizzazioneCIGDettaglio");
            }
        }

        public bool? swContributoAddizionaleDlgs1482015 
        {
            get => swcontributoaddizionaledlgs1482015;
            set
            {
                swcontributoaddizionaledlgs1482015 = value;
                OnPropertyChanged("swContributoAddizionaleDlgs1482015");
            }
        }

        public Libreria.GestioneTabelle.Tabelle TipoContributo 
        {
            get => tipocontributo;
            set
            {
                tipocontributo = value;
                OnPropertyChanged("TipoContributo");
            }
        }


        public int TotaleDipendenti 
        {
            get => totaledipendenti;
            set
            {
                totaledipendenti = value;
                OnPropertyChanged("TotaleDipendenti");
            }
        }


        public int TotaleOre
        {
            get => totaleore;
            set
            {
                totaleore = value;
                OnPropertyChanged("TotaleOre");
            }
        }

        [LunghezzaMax(1)]
        public string TipoFondo 
        {
            get => tipofondo;
            set
            {
                tipofondo = value;
                OnPropertyChanged("TipoFondo");
            }
        }

        public bool? swCovid19 
        {
            get => swcovid19;
            set
            {
                swcovid19 = value;
                OnPropertyChanged("swCovid19");
            }
        }


        [LunghezzaMax(1)]
        public string TipoCovid 
        {
            get => tipocovid;
            set
            {
                tipocovid = value;
                OnPropertyChanged("TipoCovid");
            }
        }

        public int? SR41SedeINPS 
        {
            get => sr41sedeinps;
            set
            {
                sr41sedeinps = value;
                OnPropertyChanged("SR41SedeINPS");
            }
        }


        public DateTime? SR41DataAutorizzazione 
        {
            get => sr41dataautorizzazione;
            set
            {
                sr41dataautorizzazione = value;
                OnPropertyChanged("SR41DataAutorizzazione");
            }
        }


        public string SR41OrarioOperai 
        {
            get => sr41orariooperai;
            set
            {
                sr41orariooperai = value;
                OnPropertyChanged("SR41OrarioOperai");
            }
        }


        public string SR41OrarioImpiegati 
        {
            get => sr41orarioimpiegati;
            set
            {
                sr41orarioimpiegati = value;
                OnPropertyChanged("SR41OrarioImpiegati");
            }
        }

        public DateTime? SR41DataInizio 
        {
            get => sr41datainizio;
            set
            {
                sr41datainizio = value;
                OnPropertyChanged("SR41DataInizio");
            }
        }

        public DateTime? SR41DataFine
        {
            get => sr41datafine;
            set
            {
                sr41datafine = value;
                OnPropertyChanged("SR41DataFine");
            }
        }

        /// <summary>
        /// As with AutorizzazioneCIGDettaglio, the setter keeps the given reference without
        /// copying, so the caller and this header share the list.
        /// </summary>
        public ObservableCollection<Model.Autorizzazionicigsr41> ListaSR41 
        {
            get => listasr41;
            set
            {
                listasr41 = value;
                OnPropertyChanged("ListaSR41");
            }
        }

        public bool? swUniemensCig
        {
            get => swuniemenscig;
            set
            {
                swuniemenscig = value;
                OnPropertyChanged("swUniemensCig");
            }
        }
    }
}
