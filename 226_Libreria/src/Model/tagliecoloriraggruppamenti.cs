/*
 * Links a tagliecoloritb row, by its id and by an int code, into a grouping.
 */
namespace Libreria.Model
{
    public class tagliecoloriraggruppamenti
    {
        public int Id { get; set; }
        public int IdTaglieColoriTb { get; set; }
        public int CodiceTaglieColoriTb { get; set; }

        public virtual tagliecoloritb tagliecoloritb { get; set; }



    }
}
