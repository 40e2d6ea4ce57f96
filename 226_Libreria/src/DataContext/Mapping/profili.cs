using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps a profile to bridator default module and to the users, module links and menu links that
    /// point to it through IdProfilo.
    /// </summary>
    public class profili : IEntityTypeConfiguration<Libreria.Model.profili>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.profili> modelBuilder)
        {

            // ModuloPredefinito is the foreign key to moduli and has to be named here because it
            // does not end in Id.
            modelBuilder.HasOne<Libreria.Model.moduli>(z => z.moduli).
            WithMany(z => z.profili).
            HasForeignKey(z => z.ModuloPredefinito);

            modelBuilder.HasMany<Libreria.Model.utenti>(z => z.utenti).
            WithOne(z => z.profili).
            HasForeignKey(z => z.IdProfilo);

            modelBuilder.HasMany<Libreria.Model.moduliprofili>(z => z.moduliprofili).
            WithOne(z => z.profili).
            HasForeignKey(z => z.IdProfilo);

            modelBuilder.HasMany<Libreria.Model.menuprofili>(z => z.menuprofili).
            WithOne(z => z.profili).
            HasForeignKey(z => z.IdProfilo);


        }
    }

}
