using Libreria;
using GestioneAnagrafica.Model;


namespace LibreriaPaghe
{
    //Dati di applicazione delle detrazioni e degli assegni del Nucleo Familiare dal 2007
   


    internal class Figli
    {
        /// <summary>
        /// Whole counts are ints, while the "rapportati" values are decimals because they can be
        /// fractional. This class has no change notification.
        /// </summary>
        public int figli { get; set; }
        public decimal figlirapportati { get; set; }
        public int figliminori3anni { get; set; }
        public decimal figliminori3annirapportati { get; set; }        
        public decimal figlihandicaprapportati { get; set; }

    }

}
