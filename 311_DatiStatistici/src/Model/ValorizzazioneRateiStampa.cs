/*
 * Bindable row for one employment relationship. It carries the ValorizzazioneRateiGoduti fields
 * plus cost-centre and qualification text, TFR provisions split between company and fund, TFR and
 * INAIL on accruals, INAIL, an Accantonamento3112 amount, revaluation, advances for the year and a
 * three-state swTfrErogato flag. It is a separate class, and nothing here converts a row of one
 * type into the other. Each setter stores the value and raises OnPropertyChanged with its own
 * name; no figure is derived or checked.
 */
using Libreria;

namespace DatiStatistici.Model
{
    public class ValorizzazioneRateiStampa : ZENRELORModel
    {
        private int idrapportilavoro;
        private string ragionprinevanedipendente;
        /// <summary>
        /// CentroCosto here is a string, not the CentroCosto model used in DatiStatistici, so only
        /// its text reaches this row.
        /// </summary>
        private string centrocosto;
        /// <summary>
        /// Qualifica is also plain text, with no id beside it.
        /// </summary>
        private string qualifica;
        private decimal? rateoferie;
        private decimal? rateopermessi;
        /// <summary>
        /// The TFR provision is split into AccantonamentoTFRAzienda and AccantonamentoTFRFondo.
        /// Neither is derived from the other, so each has to be set on its own.
        /// </summary>
        private decimal? accantonamentotfrazienda;
        private decimal? accantonamentotfrfondo;
        private decimal? ratei13ma;
        private decimal? ratei14ma;
        private decimal? contributiratei;
        /// <summary>
        /// AccantonamentoTFRRatei and InailRatei sit beside the plain Inail amount, and the class
        /// does not add any of them into Totale.
        /// </summary>
        private decimal? accantonamentotfrratei;
        private decimal? inailratei;
        private decimal? inail;
        /// <summary>
        /// Totale is an assigned value and is not recomputed when another amount changes. Setting a
        /// component later leaves Totale unchanged until it is set again.
        /// </summary>
        private decimal? totale;
        private decimal? accantonamento3112;
        private decimal? rivalutazione;
        /// <summary>
        /// Accantonamento3112, Rivalutazione and AnticipiAnno are independent nullable amounts;
        /// none of them is netted against another here.
        /// </summary>
        private decimal? anticipianno;
        /// <summary>
        /// swTfrErogato is bool?, so it has three states: true, false, and null when never set.
        /// Code testing it must handle null separately.
        /// </summary>
        private bool? swtfrerogato;

        /// <summary>
        /// IdRapportiLavoro is the only non-nullable number and reads 0 until assigned.
        /// </summary>
        public int IdRapportiLavoro 
        {
            get { return idrapportilavoro; }
            set 
            { 
                idrapportilavoro = value;
                OnPropertyChanged(nameof(IdRapportiLavoro));
            }
        }

        public string RagionprineVaneDipendente
        {
            get { return ragionprinevanedipendente; }
            set
            {
                ragionprinevanedipendente = value;
                OnPropertyChanged(nameof(RagionprineVaneDipendente));
            }
        }

        public string CentroCosto
        {
            get { return centrocosto; }
            set
            {
                centrocosto = value;
                OnPropertyChanged(nameof(CentroCosto));
            }
        }

        public string Qualifica 
        { 
            get { return qualifica; }
            set 
            {
                qualifica = value; 
                OnPropertyChanged(nameof(Qualifica));
            }
        }
        /// <summary>
        /// Amounts use decimal?, so a missing figure is null rather than 0, and any sum over them
        /// must handle null explicitly.
        /// </summary>
        public decimal? RateoFerie 
        { 
            get { return rateoferie; } 
            set 
            { 
                rateoferie = value; 
                OnPropertyChanged(nameof(RateoFerie));
            } 
        }
        public decimal? RateoPermessi 
        { 
            get { return rateopermessi; } 
            set 
            { 
                rateopermessi = value; 
                OnPropertyChanged(nameof(RateoPermessi));
            } 
        }
        public decimal? AccantonamentoTFRAzienda 
        {  
            get { return accantonamentotfrazienda; } 
            set 
            {
                accantonamentotfrazienda = value; 
                OnPropertyChanged(nameof(AccantonamentoTFRAzienda));
            } 
        }
        public decimal? AccantonamentoTFRFondo 
        {  
            get { return accantonamentotfrfondo; } 
            set 
            {
                accantonamentotfrfondo = value; 
                OnPropertyChanged(nameof(AccantonamentoTFRFondo));
            } 
        }
        public decimal? Ratei13ma 
        {  
            get { return ratei13ma; }
            set 
            {
                ratei13ma = value; 
                OnPropertyChanged(nameof(Ratei13ma));
            }
        }
        public decimal? Ratei14ma 
        {  
            get { return ratei14ma; }
            set 
            {
                ratei14ma = value; 
                OnPropertyChanged(nameof(Ratei14ma));
            }
        }
        public decimal? ContributiRatei 
        {  
            get { return contributiratei; }
            set 
            {
                contributiratei = value; 
                OnPropertyChanged(nameof(ContributiRatei));
            }
        }
        public decimal? AccantonamentoTFRRatei 
        {  
            get { return accantonamentotfrratei; } 
            set 
            {
                accantonamentotfrratei = value; 
                OnPropertyChanged(nameof(AccantonamentoTFRRatei));
            } 
        }
        public decimal? InailRatei 
        {  
            get { return inailratei; }
            set 
            {
                inailratei = value; 
                OnPropertyChanged(nameof(InailRatei));
            }
        }
        public decimal? Inail 
        {  
            get { return inail; }
            set 
            { 
                inail = value; 
                OnPropertyChanged(nameof(Inail));
            }
        }
        public decimal? Totale 
        {  
            get { return totale; }
            set 
            {
                totale = value; 
                OnPropertyChanged(nameof(Totale));
            }
        }
        public decimal? Accantonamento3112 
        { 
            get { return accantonamento3112; }
            set 
            { 
                accantonamento3112 = value; 
                OnPropertyChanged(nameof(Accantonamento3112));
            }
        }
        public decimal? Rivalutazione 
        {  
            get { return rivalutazione; }
            set 
            { 
                rivalutazione = value; 
                OnPropertyChanged(nameof(Rivalutazione));
            }
        }
        public decimal? AnticipiAnno 
        {  
            get { return anticipianno; }
            set 
            { 
                anticipianno = value; 
                OnPropertyChanged(nameof(AnticipiAnno));
            }
        }

        public bool? swTfrErogato 
        {  
            get { return swtfrerogato; }
            set
            {
                swtfrerogato = value;
                OnPropertyChanged(nameof(swTfrErogato));
            }
        }

                       
    }
}
