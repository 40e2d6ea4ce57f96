namespace DatiIstat.DataAccess
{
    using DatiIstat.Model;

    public partial class DatiIstatProvider
    {
        public DatiIstatProvider()
        {

        }

        /// <summary>
        /// Per-employee row holding job title, sex and full-time flag, the fields the report is
        /// counted by.
        /// </summary>
        private class AppoggioDipendenti
        {
            public int Id { get; set; }
            public string Qualifica { get; set; }
            public string Sesso { get; set; }
            public bool FullTime { get; set; }
        }
    }
}
