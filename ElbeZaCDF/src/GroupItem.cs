/*
 * Counts items placed in one group, filling a main quota first and then an overflow quota; both
 * limits are fixed at construction and the counts only grow.
 */
namespace ElbeZa.CDF
{
    class GroupItem
    {
        private int groupId_;
        private int allowedMainItemCount_;
        private int allowedMoreItemCount_;
        private int currentMainCount_;
        private int currentMoreCount_;

        #region constructor
        public GroupItem(int groupId, int mainCount, int moreItem)
        {
            groupId_ = groupId;
            allowedMainItemCount_ = mainCount;
            allowedMoreItemCount_ = moreItem;

            //Initialize
            currentMainCount_ = 0;
            currentMoreCount_ = 0;
        }
        #endregion

        /// <summary>
        /// Adds to the main count until it reaches its limit, then to the more count, and silently
        /// does nothing once both are full. For example, with limits 2 and 1, four calls leave main
        /// at 2 and more at 1.
        /// </summary>
        public void IncrementCount()
        {
            if (currentMainCount_ < allowedMainItemCount_)
                currentMainCount_++;
            else if (currentMoreCount_ < allowedMoreItemCount_)
                currentMoreCount_++;
        }

        #region properties
        public bool IsMainFull
        {
            get
            {
                // Because the test is <=, a limit of zero or less reads as full immediately.
                return (allowedMainItemCount_ <= currentMainCount_);
            }
        }

        public bool IsMoreFull
        {
            get
            {
                return (allowedMoreItemCount_ <= currentMoreCount_);
            }
        }

        public int CurrentMainCount
        {
            get { return currentMainCount_; }
        }

        public int CurrentMoreCount
        {
            get { return currentMoreCount_; }
        }
        
        public int AllowedMainItemCount
        {
            get { return allowedMainItemCount_; }
        }

        public int AllowedMoreItemCount
        {
            get { return allowedMoreItemCount_; }
        }
        #endregion
    }
}
