/*
 * Only sets Id as the primary key of province; every other column and relationship is left to EF
 * Core conventions.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class province : IEntityTypeConfiguration<Libreria.Model.province>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.province> modelBuilder)
        {

            modelBuilder.HasKey(z => z.Id);


        }
    }

}
