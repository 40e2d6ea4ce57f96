/*
 * Plain per-month row holding a month number, its label and three decimal amounts. ImportoResiduo
 * is stored on its own, so nothing here keeps it equal to ImportoBudget minus ImportoUtilizzato.
 */
namespace LibreriaContabilita.Model
{
    public class ListaPafond
    {
        public int Mese { get; set; }
        public string DescrizioneMese { get; set; }
        public decimal ImportoBudget { get; set; }
        public decimal ImportoUtilizzato { get; set; }
        public decimal ImportoResiduo { get; set; }
    }
}
