/*
 * Holds one company's data for one year and is filled by GetDatiAnnuali through
 * GestioneDB.CopiaProprieta. The GiornaleBollato properties match the columns that
 * AggiornaPrimaNotaConti writes.
 */
using System;

namespace GiornaleBollato.Model
{
    public class Aziendedatiannuali
    {
   
        public int Id { get; set; }


        public Int16 IdAzienda { get; set; }

      
        public Int16 Anno { get; set; }

        public decimal? ImportoAnticipatoInail { get; set; }


        public Boolean? swComunicazioneIvaAnnuale { get; set; }

   
        public Boolean? swModello11Autonomo { get; set; }


        public string Protocollo770x730 { get; set; }


        public string ProtocolloCSOx730 { get; set; }

  
        public DateTime? DataImpegnoCSO { get; set; }

    
        public Boolean? swRateazioneInail { get; set; }

    
        public Boolean? swConfermaRateazioneInail { get; set; }

   
        public Boolean? swRequisitiL2962006 { get; set; }

  
        public Boolean? swDelegaInailSeparata { get; set; }

   
        public Boolean? swEsclusioneInail { get; set; }

        /// <summary>
        /// A null date, number or line here means no registration is currently recorded as stamped
        /// for that year.
        /// </summary>
        public DateTime? GiornaleBollatoDataRegistrazione { get; set; }

    
        public int? GiornaleBollatoNumeroRegistrazione { get; set; }

        public int? GiornaleBollatoPagina { get; set; }

        public int? GiornaleBollatoRigo { get; set; }

        public decimal? GiornaleBollatoDare { get; set; }

        public decimal? GiornaleBollatoAvere { get; set; }
      

    }
}
