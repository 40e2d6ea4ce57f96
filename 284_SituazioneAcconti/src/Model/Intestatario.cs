namespace SituazioneAcconti.Model
{
    /// <summary>
    /// Account holder offered in the filter. Id identifies the holder; RagionprineVane is the text
    /// shown.
    /// </summary>
    public class Intestatario
    {

        int id;
        public int Id
        {
            get { return id; }
            set { id = value; }
        }
       
        
        string ragionprinevane;
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set { ragionprinevane = value; } 
        }

    }
}
