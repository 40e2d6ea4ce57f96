/*
 * Makes each pianitelefoniciprefissi row a join between a pianitelefonicicosti row and a
 * prefissitelefonici row, each through its own foreign key.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class pianitelefoniciprefissi :
        IEntityTypeConfiguration<Libreria.Model.pianitelefoniciprefissi>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.pianitelefoniciprefissi> modelBuilder)
        {
            modelBuilder
                .HasOne( z => z.pianitelefonicicosti)
                .WithMany( z => z.pianitelefoniciprefissi)
                .HasForeignKey( z => z.IdPianiTelefoniciCosti);

            // The prefissitelefonici configuration declares this link again from the principal
            // side, so IdPrefissiTelefonici must stay the same in both places.
            modelBuilder
                .HasOne( z => z.prefissitelefonici)
                .WithMany( z => z.pianitelefoniciprefissi)
                .HasForeignKey( z => z.IdPrefissiTelefonici);
        }
    }
}
