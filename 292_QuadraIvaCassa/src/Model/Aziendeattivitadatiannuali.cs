/*
 * Yearly settings of one activity, one instance per Anno, tied to the activity by IdAttivita.
 * CaricaAttivita fills instances by copying each yearly row with GestioneDB.CopiaProprieta, then
 * collects them in Aziendeattivita.ListaEsercizi. These are plain auto-properties and raise no
 * change notifications, unlike the models that derive from ZENRELORModel. Most settings are
 * nullable, so a year can leave any of them unset.
 */
using System;

namespace QuadraIvaCassa.Model
{
    public class Aziendeattivitadatiannuali
    {
        public Int32 Id { get; set; }

        public Int32 IdAttivita { get; set; }

        /// <summary>
        /// Distinguishes the rows that share one IdAttivita.
        /// </summary>
        public Int32 Anno { get; set; }
        
        public String RegimeContabile { get; set; }
    
        public String RegimeIVA { get; set; }
    
        public String RegimeAgrario { get; set; }
    
        public Boolean? swVentilazione { get; set; }
  
        public Decimal? ForfetizzazioneIVA { get; set; }

        public Decimal? ProRata { get; set; }
   
        public Boolean? VersamentoIVTrimestre { get; set; }

        public Boolean? swIvaSospensione { get; set; }

        public Decimal? PlafonAnnuo { get; set; }
 
        public Byte? TipoInvioTelematico { get; set; }

        public String ModelloIvaAnnuale { get; set; }
     
        public String ModelloRedditi { get; set; }
     
        public Boolean? AperturaEffettuata { get; set; }
    
        public Boolean? ChiusuraEffettuata { get; set; }
 
        public Decimal? AliquotaIRAP { get; set; }

        public String IntraPeriodoAcquisti { get; set; }
  
        public String IntraPeriodoVendite { get; set; }

        public Int32? IdAnagraficaObbligato { get; set; }

        public Int32? IdAnagraficaDelegato { get; set; }

        public String PeriodicitaIva { get; set; }

        public Boolean? ContabilitaPressoTerzi { get; set; }

        public Boolean? PrimoAnnoContabilitaPressoTerzi { get; set; }

        public Boolean? IntraPrimoAnno { get; set; }

        public Boolean? IntraCessazioneVariazioneAttivita { get; set; }

        public Boolean? IntraValoreAnnuoArrivi { get; set; }

        public Boolean? IntraValoreAnnuoSpedizioni { get; set; }

        public Int32? IntraSezioneDogana { get; set; }

        public DateTime? UltimoBollato { get; set; }    
    }
}
