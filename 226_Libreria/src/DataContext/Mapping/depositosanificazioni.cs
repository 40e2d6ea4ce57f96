/*
 * Configures how EF Core maps depositosanificazioni rows: two many-to-one links, so each row
 * points to one depositopulizie parent and one tecnici row, and each parent lists its rows in a
 * depositosanificazioni collection.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class depositosanificazioni : IEntityTypeConfiguration<Libreria.Model.depositosanificazioni>
    {
        
        public void Configure(EntityTypeBuilder<Libreria.Model.depositosanificazioni> modelBuilder)
        {
            modelBuilder
                .HasOne(z => z.depositopulizie)
                .WithMany(z => z.depositosanificazioni)
                .HasForeignKey(z => z.IdDepositoPulizie);

            // The key IdTecnicoFirma does not follow the navigation name tecnici, so HasForeignKey
            // names it rather than leaving it to convention.
            modelBuilder
                .HasOne(z => z.tecnici)
                .WithMany(z => z.depositosanificazioni)
                .HasForeignKey(z => z.IdTecnicoFirma);
        }
    }
}
