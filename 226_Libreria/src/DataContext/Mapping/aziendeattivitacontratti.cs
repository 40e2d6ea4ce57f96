/*
 * Maps the join between an activity and a contract, with each row referencing one of each; the
 * activity side repeats the collection declared in the aziendeattivita mapping.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class aziendeattivitacontratti : IEntityTypeConfiguration<Libreria.Model.aziendeattivitacontratti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.aziendeattivitacontratti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziendeattivita).WithMany(z => z.aziendeattivitacontratti).HasForeignKey(z => z.IdAttivita);
            modelBuilder.HasOne(z => z.contratti).WithMany(z => z.aziendeattivitacontratti).HasForeignKey(z => z.IdContratto);
        }
    }
}
