/*
 * Ties each caaf row to one anagrafica through IdAnagrafica, and lets many frontespizio770 rows
 * point back to a caaf through their IdCaf key.
 */
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext.Mapping
{
    public class caaf : IEntityTypeConfiguration<Libreria.Model.caaf>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.caaf> modelBuilder)
        {
            modelBuilder.HasOne(z => z.anagrafica).WithMany(z => z.caaf).HasForeignKey(z => z.IdAnagrafica);
            modelBuilder.HasMany(z => z.frontespizio770).WithOne(z => z.caaf).HasForeignKey(z => z.IdCaf);
        }    
    }

}
