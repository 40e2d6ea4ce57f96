/*
 * Declares two many-to-one links for this joining entity: to aziendeattivita through IdAttivita
 * and to aziendeenti through IdAziendeEnti.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;


namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// The model type needs its namespace here, because inside this namespace the bare name
    /// aziendeattivitaenti means this configuration class.
    /// </summary>
    public class aziendeattivitaenti : IEntityTypeConfiguration<Libreria.Model.aziendeattivitaenti>
    {
        public void Configure(EntityTypeBuilder<Model.aziendeattivitaenti> modelBuilder)
        {//inverso
            //aziendeattivita->aziendeattivitaenti
            modelBuilder.HasOne(z => z.aziendeattivita).WithMany(z => z.aziendeattivitaenti).HasForeignKey(z => z.IdAttivita);
            //aziendeenti->aziendeattivitaenti
            modelBuilder.HasOne(z => z.aziendeenti).WithMany(z => z.aziendeattivitaenti).HasForeignKey(z => z.IdAziendeEnti);
        }
    }
}
