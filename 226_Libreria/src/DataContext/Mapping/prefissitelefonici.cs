/*
 * Declares the principal side of the link from pianitelefoniciprefissi through
 * IdPrefissiTelefonici, the same relationship that the pianitelefoniciprefissi configuration
 * declares from its side.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class prefissitelefonici :
        IEntityTypeConfiguration<Libreria.Model.prefissitelefonici>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.prefissitelefonici> modelBuilder)
        {
            modelBuilder
                .HasMany( z => z.pianitelefoniciprefissi)
                .WithOne( z => z.prefissitelefonici)
                .HasForeignKey( z => z.IdPrefissiTelefonici);
            
        }
    }
}
