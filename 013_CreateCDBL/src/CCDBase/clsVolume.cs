/*
 * Holds one volume record as plain mutable state: its id and name, data size, media type, burn
 * status, who created, modified and burnt it and when, plus a details id, job id and the details'
 * own modified date and user. Each property reads or writes its backing field directly with no
 * checks. A new object starts unburnt, with zero ids and all four dates set to the local time at
 * construction.
 */
using System;
using System.Collections;
using CreateCD_BL.CCDDao;
using CreateCD_BL.CCDManager;
using System.Windows.Forms;

namespace CreateCD_BL.CCDBase
{
    public class clsVolume
    {
        #region Private Members

        private long AvolumeId = 0;
        private string AvolumeName = string.Empty;
        /// <summary>
        /// A long, so sizes above the int range fit; it starts at 0.
        /// </summary>
        private long AdatasSize = 0;
        /// <summary>
        /// Starts at 1; the class attaches no meaning to the number.
        /// </summary>
        private int AmediaType = 1;
        /// <summary>
        /// Set to UnBurn explicitly, which is also the enum's zero value, so the field would start
        /// the same without the initializer.
        /// </summary>
        private BurnStatus AisBurn = BurnStatus.UnBurn;
        private long AcreatedBy = 0;
        private long AmodifiedBy = 0;
        private long AburnBy = 0;
        /// <summary>
        /// Each DateTime.Now initializer runs separately at construction, in field order, so the
        /// four dates hold local time and may differ by a few ticks; BurnDate therefore has a value
        /// even while IsBurn is UnBurn.
        /// </summary>
        private DateTime AcreatedDate = DateTime.Now;
        private DateTime AmodifiedDate = DateTime.Now;
        private DateTime AburnDate = DateTime.Now;
        private long AvolumeDetailsId = 0;
        private long Ajobid = 0;
        private DateTime AvolumeDetailsModifiedDate = DateTime.Now;
        private long AvolumeDetailsModifiedBy = 0;
        /// <summary>
        /// Backed by int with explicit values, so a stored 0 or 1 casts straight to UnBurn or
        /// Burnt; any other int also casts without error but matches neither name.
        /// </summary>
        public enum BurnStatus:int
        {
            Burnt=1,
            UnBurn=0
        }
        /// <summary>
        /// Static, so every clsVolume instance shares this one list.
        /// </summary>
        private static ArrayList objArrayList = new ArrayList();

        #endregion

        #region Public Properties

        public long Volumeid
        {
            get
            {
                return this.AvolumeId;
            }
            set
            {
                this.AvolumeId = value;
            }
        }

        public string VolumeName
        {
            get
            {
                return this.AvolumeName;
            }
            set
            {
                this.AvolumeName = value;
            }
        }

        /// <summary>
        /// Spelled in lower case, as is jobid below; callers must use these exact names.
        /// </summary>
        public long dataSize
        {
            get
            {
                return this.AdatasSize;
            }
            set
            {
                this.AdatasSize = value;
            }
        }

        public int MediaType
        {
            get
            {
                return this.AmediaType;
            }
            set
            {
                this.AmediaType = value;
            }
        }

        /// <summary>
        /// Returns a BurnStatus, not a bool, so callers compare against BurnStatus.Burnt instead of
        /// testing it as true or false.
        /// </summary>
        public BurnStatus IsBurn
        {
            get
            {
                return this.AisBurn;
            }
            set
            {
                this.AisBurn = value;
            }
        }

        public long CreatedBy
        {
            get
            {
                return this.AcreatedBy;
            }
            set
            {
                this.AcreatedBy = value;
            }
        }

        public long Modifiedby
        {
            get
            {
                return this.AmodifiedBy;
            }
            set
            {
                this.AmodifiedBy = value;
            }
        }

        public long BurnBy
        {
            get
            {
                return this.AburnBy;
            }
            set
            {
                this.AburnBy = value;
            }
        }

        public DateTime CreatedDate
        {
            get
            {
                return this.AcreatedDate;
            }
            set
            {
                this.AcreatedDate = value;
            }
        }

        public DateTime ModifiedDate
        {
            get
            {
                return this.AmodifiedDate;
            }
            set
            {
                this.AmodifiedDate = value;
            }
        }

        public DateTime BurnDate
        {
            get
            {
                return this.AburnDate;
            }
            set
            {
                this.AburnDate = value;
            }
        }

        public long VolumeDetailsId
        {
            get
            {
                return this.AvolumeDetailsId;
            }
            set
            {
                this.AvolumeDetailsId = value;
            }
        }

        public long jobid
        {
            get
            {
                return this.Ajobid;
            }
            set
            {
                this.Ajobid = value;
            }
        }



        /// <summary>
        /// These two belong with VolumeDetailsId and are kept apart from the volume's own
        /// ModifiedDate and Modifiedby, so changing one pair leaves the other untouched.
        /// </summary>
        public DateTime VolumeDetailsModifiedDate
        {
            get
            {
                return this.AvolumeDetailsModifiedDate;
            }
            set
            {
                this.AvolumeDetailsModifiedDate = value;
            }
        }

        public long VolumeDetailsModifiedBy
        {
            get
            {
                return this.AvolumeDetailsModifiedBy;
            }
            set
            {
                this.AvolumeDetailsModifiedBy = value;
            }
        }


        #endregion
    }
}
