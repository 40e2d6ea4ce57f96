/*
 * Sets the primary key of programmi and links it to the tabmenu and logaccessi rows that reference
 * it through IdProgramma.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class programmi : IEntityTypeConfiguration<Libreria.Model.programmi>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.programmi> modelBuilder)
        {

            // Id is declared as the key explicitly; both IdProgramma foreign keys below refer to
            // it.
            modelBuilder.HasKey(z => z.Id);

            modelBuilder.HasMany<Libreria.Model.tabmenu>(z => z.tabmenu).
            WithOne(z => z.programmi).
            HasForeignKey(z => z.IdProgramma);

            modelBuilder.HasMany<Libreria.Model.logaccessi>(z => z.logaccessi).
            WithOne(z => z.programmi).
            HasForeignKey(z => z.IdProgramma);


        }
    }

}
