/*
 * Plain record for one activity code in one year; the view model treats rows without a Codice as
 * sector entries.
 */
namespace CodiciAtecofin.Model
{
    public class Atecofin
    {
        #region Proprieta

        public int Id { get; set; }

        public int Anno { get; set; }

        public string Settore { get; set; }

        public string Codice { get; set; }

        public string Descrizione { get; set; }

        #endregion Proprieta
    }
}
