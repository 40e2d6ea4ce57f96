/*
 * Defines the data shapes for a cost summary report. RiepilogoCosti holds the filter choices and
 * passes each change to OnPropertyChanged, which it inherits from ZENRELORModel. Its company,
 * activity and employee choices use the lookup types Aziende, Aziendeattivita and Dipendenti.
 * RiepilogoCostiStampa is one output row, and its OrdineClasse attributes give the printed column
 * positions. IncentiviStampa and TemporaryFramework are plain row shapes with no notification. No
 * type here computes totals or checks ranges, so values are kept exactly as assigned.
 */
using GestioneAnagrafica.Model;
using System.Runtime.Serialization.Json;
using Libreria;

namespace RiepilogoCosti.Model
{
    /// <summary>
    /// Filter state for the cost summary report; each setter raises a change notification with the
    /// property name, so a renamed property must get the same name in bridator string or bound controls
    /// stop refreshing.
    /// </summary>
    public class RiepilogoCosti : ZENRELORModel
    {

        #region Property
            
                    
        /// <summary>
        /// The setter does not compare the old and new value, so assigning the same object or null
        /// again still calls OnPropertyChanged.
        /// </summary>
        private Aziende azienda;
        public Aziende Azienda
        {
            get
            {
                return azienda;
            }
            set
            {
                azienda = value;
                OnPropertyChanged("Azienda");
            }
        }

                    
        /// <summary>
        /// Aziendeattivita notifies for itself, so editing its Codice or Descrizione raises a
        /// change on that object, not on Attivita; Attivita is only reported when the whole object
        /// is replaced.
        /// </summary>
        private Aziendeattivita attivita;
        public Aziendeattivita Attivita
        {
            get
            {
                return attivita;
            }
            set
            {
                attivita = value;
                OnPropertyChanged("Attivita");
            }
        }

                    
        /// <summary>
        /// Only replacing the whole Dipendenti object calls OnPropertyChanged("Dipendente");
        /// editing a field of the current one raises nothing here.
        /// </summary>
        private Dipendenti dipendente;
        public Dipendenti Dipendente
        {
            get
            {
                return dipendente;
            }
            set
            {
                dipendente = value;
                OnPropertyChanged("Dipendente");
            }
        }
        
                    
        /// <summary>
        /// The setter checks neither the range nor AlMese, so DalMese 10 with AlMese 3 is stored as
        /// given, and zero or negative months are accepted too.
        /// </summary>
        private short dalmese;
        public short DalMese
        {
            get
            {
                return dalmese;
            }
            set
            {
                dalmese = value;
                OnPropertyChanged("DalMese");
            }
        }
        
                    
        private short almese;
        public short AlMese
        {
            get
            {
                return almese;
            }
            set
            {
                almese = value;
                OnPropertyChanged("AlMese");
            }
        }
        
                    
        /// <summary>
        /// AnnoCorrente and MeseCorrente are int while DalMese and AlMese are short, so comparing
        /// them widens the short values to int.
        /// </summary>
        private int annocorrente;
        public int AnnoCorrente
        {
            get
            {
                return annocorrente;
            }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }
        
                    
        private int mesecorrente;
        public int MeseCorrente
        {
            get
            {
                return mesecorrente;
            }
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }

                    
        /// <summary>
        /// OrdineStampa, TipoStampa and CentroCosto share the GestioneTabelle.Tabelle type, and
        /// this class accepts any Tabelle instance, including null, for each of them.
        /// </summary>
        private GestioneTabelle.Tabelle ordinestampa;
        public GestioneTabelle.Tabelle OrdineStampa
        {
            get
            {
                return ordinestampa;
            }
            set
            {
                ordinestampa = value;
                OnPropertyChanged("OrdineStampa");
            }
        }

                    
        private GestioneTabelle.Tabelle tipostampa;
        public GestioneTabelle.Tabelle TipoStampa
        {
            get
            {
                return tipostampa;
            }
            set
            {
                tipostampa = value;
                OnPropertyChanged("TipoStampa");
            }
        }
        
                    
        /// <summary>
        /// The sw flags are bool and default to false, so a new filter starts with every exclusion
        /// and option off until it is set.
        /// </summary>
        private bool swesclusionemensilitaaggiuntive;
        public bool swEsclusioneMensilitaAggiuntive
        {
            get
            {
                return swesclusionemensilitaaggiuntive;
            }
            set
            {
                swesclusionemensilitaaggiuntive = value;
                OnPropertyChanged("swEsclusioneMensilitaAggiuntive");
            }
        }
        
                    
        private bool swesclusioneulteriorielaborazioni;
        public bool swEsclusioneUlterioriElaborazioni
        {
            get
            {
                return swesclusioneulteriorielaborazioni;
            }
            set
            {
                swesclusioneulteriorielaborazioni = value;
                OnPropertyChanged("swEsclusioneUlterioriElaborazioni");
            }
        }
        /// <summary>
        /// This is an auto-property, so assigning it raises no change notification, unlike the
        /// notifying flags around it.
        /// </summary>
        public bool swEsclusioneTrasferte
        {
            get;
            set;
        }
        
                    
        private bool swstampaggore;
        public bool swStampaGGOre
        {
            get
            {
                return swstampaggore;
            }
            set
            {
                swstampaggore = value;
                OnPropertyChanged("swStampaGGOre");
            }
        }
        /// <summary>
        /// This is also an auto-property, so assigning it raises no change notification.
        /// </summary>
        public bool swRaggruppaCodiceFiscale
        {
            get;
            set;
        }
        
        private bool swazzerairap;
        public bool swAzzeraIRAP
        {
            get
            {
                return swazzerairap;
            }
            set
            {
                swazzerairap = value;
                OnPropertyChanged("swAzzeraIRAP");
            }
        }
        
        private bool swscalaincentivi;
        public bool swScalaIncentivi
        {
            get
            {
                return swscalaincentivi;
            }
            set
            {
                swscalaincentivi = value;
                OnPropertyChanged("swScalaIncentivi");
            }
        }

        
        /// <summary>
        /// Like the other setters, this one stores null without complaint.
        /// </summary>
        private GestioneTabelle.Tabelle centrocosto;
        public GestioneTabelle.Tabelle CentroCosto
        {
            get
            {
                return centrocosto;
            }
            set
            {
                centrocosto = value;
                OnPropertyChanged("CentroCosto");
            }
        }
        #endregion
    }
    /// <summary>
    /// One printed row per employee and month. The OrdineClasse values set the column order, which
    /// does not follow declaration order: Mese is 6 but is declared after RagionprineVane (2), and
    /// Qualifica (3) is declared much later. Properties without the attribute take no ordered
    /// position.
    /// </summary>
    public class RiepilogoCostiStampa
    {
        /// <summary>
        /// These two are non-nullable int, unlike Matricola, so a row always has a value for them,
        /// and that value is 0 when unassigned.
        /// </summary>
        public int IdOrdinamento { get; set; }
        public int IdRapportoLavoro { get; set; }

        /// <summary>
        /// The ordered values run from 1 to 21, each used once; a new ordered column needs 22 or a
        /// renumbering of the columns after its slot, otherwise two properties share a position.
        /// </summary>
        [OrdineClasse(Valore = 1)]
        public int? Matricola { get; set; }
        
        [OrdineClasse(Valore = 2)]
        public string RagionprineVane { get; set; }

        /// <summary>
        /// Mese is int? here but plain int in IncentiviStampa, so copying a month between the two
        /// needs a rule for null.
        /// </summary>
        [OrdineClasse(Valore = 6)]
        public int? Mese { get; set; }

        /// <summary>
        /// Amounts are decimal?, so null stays distinct from 0, and any code that sums them must
        /// decide how to treat null.
        /// </summary>
        [OrdineClasse(Valore = 7)]
        public decimal? Retribuzione { get; set; }

        [OrdineClasse(Valore = 9)]
        public decimal? Rimborsi { get; set; }
        /// <summary>
        /// This property is declared between ordered columns 9 and 10 but has no attribute, so it
        /// is not one of the ordered columns.
        /// </summary>
        public decimal? RimborsiSoggettiIrap { get; set; }

        [OrdineClasse(Valore = 10)]
        public decimal? CtrInps { get; set; }

        [OrdineClasse(Valore = 11)]
        public decimal? CtrEdili { get; set; }

        [OrdineClasse(Valore = 12)]
        public decimal? CtrAltri { get; set; }

        [OrdineClasse(Valore = 13)]
        public decimal? CtrEntiBilaterali { get; set; }

        [OrdineClasse(Valore = 14)]
        public decimal? CtrFondi { get; set; }

        [OrdineClasse(Valore = 15)]
        public decimal? CtrInail { get; set; }

        [OrdineClasse(Valore = 16)]
        public decimal? CtrIrap { get; set; }

        [OrdineClasse(Valore = 17)]
        public decimal? CtrTFR { get; set; }

        /// <summary>
        /// Totali is stored, not computed: nothing here keeps it equal to Retribuzione plus the Ctr
        /// amounts, so whoever fills the row must set it.
        /// </summary>
        [OrdineClasse(Valore = 18)]
        public decimal? Totali { get; set; }

        /// <summary>
        /// GiorniLavorati and both averages have no OrdineClasse, while OreLavorate, declared among
        /// them, is ordered 20.
        /// </summary>
        public decimal? GiorniLavorati { get; set; }
        public decimal? MediaGiorniLavorati { get; set; }
        
        [OrdineClasse(Valore = 20)]
        public decimal? OreLavorate { get; set; }
        public decimal? MediaOreLavorate { get; set; }
        public string TipoAssunzione { get; set; }

        /// <summary>
        /// This is a non-nullable bool, so it is false unless set.
        /// </summary>
        public bool swDeduzioneIrapStagionali { get; set; }

        [OrdineClasse(Valore = 3)]
        public string Qualifica { get; set; }

        public string TitoloStudio { get; set; }
        public int CodiceAttivita { get; set; }
        public string DescrizioneAttivita { get; set; }
        public int? CodiceReparto { get; set; }
        public string DescrizioneReparto { get; set; }
        public string CodiceFiscale { get; set; }

        /// <summary>
        /// Qualifica (3), Livello (4) and Mansioni (5) fill the positions between RagionprineVane
        /// (2) and Mese (6).
        /// </summary>
        [OrdineClasse(Valore = 4)]
        public string Livello { get; set; }
        
        [OrdineClasse(Valore = 5)]
        public string Mansioni { get; set; }

        [OrdineClasse(Valore = 21)]
        public decimal? OreStraordinarie { get; set; }

        /// <summary>
        /// Trasferte is ordered 8, so it prints between Retribuzione (7) and Rimborsi (9) although
        /// it is declared near the end.
        /// </summary>
        [OrdineClasse(Valore = 8)]
        public decimal? Trasferte { get; set; }

        /// <summary>
        /// Netto (19) prints after Totali (18) and before OreLavorate (20).
        /// </summary>
        [OrdineClasse(Valore = 19)]
        public decimal? Netto { get; set; }

    }
    /// <summary>
    /// Incentive detail row made of plain auto-properties, with no notification and no
    /// OrdineClasse, so no column order is set for it here.
    /// </summary>
    public class IncentiviStampa
    {
        public string CodiceFiscale { get; set; }
        public string RagionprineVane { get; set; }
        /// <summary>
        /// This Mese is non-nullable, so it is 0 when unassigned and cannot mark a missing month.
        /// </summary>
        public int Mese { get; set; }
        public string Posizione { get; set; }
        public string Causale { get; set; }
        public decimal? Importo { get; set; }
    }
    /// <summary>
    /// Holds exactly three fixed Causale and Importo pairs with no collection, so a fourth pair
    /// needs new properties.
    /// </summary>
    public class TemporaryFramework
    {
        public string Causale1 { get; set; }
        public decimal? Importo1 { get; set; }
        public string Causale2 { get; set; }
        public decimal? Importo2 { get; set; }
        public string Causale3 { get; set; }
        public decimal? Importo3 { get; set; }
    }
    /// <summary>
    /// Empty subclass so this namespace has bridator own Aziende type with all members inherited from
    /// the registry model.
    /// </summary>
    public class Aziende : GestioneAnagrafica.Model.Aziende
    {
               
    }

    /// <summary>
    /// Activity lookup in which each setter stores the value and then calls OnPropertyChanged with
    /// the property name.
    /// </summary>
    public class Aziendeattivita : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        /// <summary>
        /// Codice is a byte, so it holds only 0 to 255, and a larger code does not fit without
        /// changing the type.
        /// </summary>
        private byte codice;
        public byte Codice
        {
            get
            {
                return codice;
            }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        private string descrizione;
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

    }
    /// <summary>
    /// Employee picked for the filter; it does not derive from ZENRELORModel, so changes to bridator fields
    /// send no notification.
    /// </summary>
    public class Dipendenti 
    {
        /// <summary>
        /// These are plain auto-properties, so the ints are 0 and the strings null until assigned.
        /// </summary>
        public int IdRapportoLavoro { get; set; }
        public int IdRapportoLavoroVarianti { get; set; }
        public int Progressivo { get; set; }
        public string Nominativo { get; set; }
        public string CodiceFiscale { get; set; }
    }
}
