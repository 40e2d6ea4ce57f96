namespace GruppiMerceologici.Model
{
   /// <summary>
   /// Item grouping read for bridator counter order, which categories must not duplicate.
   /// </summary>
   public class Raggruppamentoarticoli
    {

        public  int Id { get; set; }
               
        public  string Descrizione { get; set; }
               
        public  bool? swRaggruppamentoDefault { get; set; }
               
        public  string Colore { get; set; }
               
        public  string Immagine { get; set; }
               
        public  bool? swRaggruppamentoTastiRapidi { get; set; }
               
        /// <summary>
        /// Compared with the category counter order when saving.
        /// </summary>
        public  int? OrdineVenditaBanco { get; set; }

    }
}
