/*
 * Property bag for a person's address, contact, bank, identity-document and background details,
 * with no behaviour. Most text fields carry StringLength caps that apply only when the object is
 * validated, never on assignment. Text starts empty and numbers start at zero, while Dob and Edate
 * start at DateTime.MinValue rather than the current time.
 */
using System.ComponentModel.DataAnnotations;

namespace LorveVio.Model
{
    public class AddressModel
    {
        [StringLength(32)]
        public string Id { get; set; } = string.Empty;
        [StringLength(40)]
        public string Aname { get; set; } = string.Empty;
        /// <summary>
        /// The tightest cap in the class; a five-character value passes assignment and fails only
        /// at validation.
        /// </summary>
        [StringLength(4)]
        public string So { get; set; } = string.Empty;
        [StringLength(40)]
        public string Father { get; set; } = string.Empty;
        [StringLength(35)]
        public string Houseno { get; set; } = string.Empty;
        [StringLength(255)]
        public string Address { get; set; } = string.Empty;
        [StringLength(35)]
        public string City { get; set; } = string.Empty;
        [StringLength(35)]
        public string State { get; set; } = string.Empty;
        [StringLength(64)]
        public string Surveyno { get; set; } = string.Empty;
        [StringLength(64)]
        public string Taluq { get; set; } = string.Empty;
        [StringLength(64)]
        public string District { get; set; } = string.Empty;
        [StringLength(35)]
        public string Zipcode { get; set; } = string.Empty;
        [StringLength(35)]
        public string Area { get; set; } = string.Empty;
        [StringLength(35)]
        public string Ph1 { get; set; } = string.Empty;
        [StringLength(35)]
        public string Ph2 { get; set; } = string.Empty;
        [StringLength(35)]
        public string Mobile { get; set; } = string.Empty;
        /// <summary>
        /// Starts at 0, and no range check exists, so a zero or negative age is accepted as given.
        /// </summary>
        public int Age { get; set; } = 0;
        [StringLength(64)]
        public string V_no { get; set; } = string.Empty;
        [StringLength(15)]
        public string Sex { get; set; } = string.Empty;
        [StringLength(64)]
        public string Owork { get; set; } = string.Empty;
        [StringLength(32)]
        public string Bankname { get; set; } = string.Empty;
        [StringLength(32)]
        public string Bankbranch { get; set; } = string.Empty;
        [StringLength(32)]
        public string Bankno { get; set; } = string.Empty;
        /// <summary>
        /// Both fields are plain text, so any numeric meaning must be parsed by whoever reads them.
        /// </summary>
        [StringLength(32)]
        public string Properties { get; set; } = string.Empty;
        [StringLength(32)]
        public string Pvalue { get; set; } = string.Empty;
        [StringLength(64)]
        public string Village { get; set; } = string.Empty;
        [StringLength(32)]
        public string Income { get; set; } = string.Empty;
        [StringLength(32)]
        public string Itno { get; set; } = string.Empty;
        [StringLength(32)]
        public string Tinno { get; set; } = string.Empty;
        [StringLength(32)]
        public string Intro { get; set; } = string.Empty;
        public int Category { get; set; } = 0;
        [StringLength(20)]
        public string Ownhouse { get; set; } = string.Empty;
        [StringLength(32)]
        public string Driving { get; set; } = string.Empty;
        [StringLength(32)]
        public string Voter { get; set; } = string.Empty;
        [StringLength(32)]
        public string Rasanno { get; set; } = string.Empty;
        [StringLength(32)]
        public string Uniqueid { get; set; } = string.Empty;
        [StringLength(35)]
        public string Email { get; set; } = string.Empty;
        /// <summary>
        /// MinValue is the marker for a date that has never been set. If it is written to a SQL
        /// Server datetime column, whose range starts in 1753, it must first be replaced or mapped
        /// to null.
        /// </summary>
        public DateTime Dob { get; set; } = DateTime.MinValue;
        [StringLength(32)]
        public string Ifsc { get; set; } = string.Empty;
        public int Since { get; set; } = 0;
        [StringLength(255)]
        public string Anote { get; set; } = string.Empty;
        [StringLength(32)]
        public string Mother { get; set; } = string.Empty;
        [StringLength(32)]
        public string Spouse { get; set; } = string.Empty;
        /// <summary>
        /// Like Dob, this starts at MinValue, unlike the entry timestamps in other models that
        /// start at the current time.
        /// </summary>
        public DateTime Edate { get; set; } = DateTime.MinValue;
        [StringLength(20)]
        public string Userid { get; set; } = string.Empty;
        /// <summary>
        /// An int rather than a bool, so values other than 0 and 1 are representable.
        /// </summary>
        public int Blacklist { get; set; } = 0;
        [StringLength(40)]
        public string Location { get; set; } = string.Empty;
        [StringLength(32)]
        public string Language { get; set; } = string.Empty;
        /// <summary>
        /// Email and Mail are separate properties with caps of 35 and 100, and nothing here keeps
        /// them in step.
        /// </summary>
        [StringLength(100)]
        public string Mail { get; set; } = string.Empty;
    }
}
