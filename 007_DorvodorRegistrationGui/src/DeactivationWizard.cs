namespace Dorvodor.Registration.Gui
{
    #region System Includes

    using System;
    using System.Drawing;
    using System.Windows.Forms;

    #endregion

    #region Code

    /// <summary>Class responsible for launching the deactivation wizard.</summary>
    public static class DeactivationWizard
    {
        /// <summary>logo image to load</summary>
        private static Image logoImage;

        /// <summary>Sets the logo image from the supplied image path.</summary>
        public static string LogoPath
        {
            // Setting this property loads the image at once; later changes to the file on disk are
            // not picked up.
            set
            {
                try
                {
                    // Image.FromFile keeps the file open for as long as the image lives.
                    logoImage = Image.FromFile(value);
                }
                catch (Exception)
                {
                    // Any failure, such as a bad path or an unreadable file, clears the logo
                    // instead of throwing, so callers never see the error.
                    logoImage = null;
                }
            }
        }

        /// <summary>Gets the image to use as our wizard logo image.</summary>
        internal static Image LogoImage
        {
            get
            {
                return logoImage;
            }
        }
        
        /// <summary>Launches the deactivation process.</summary>
        public static void Run()
        {
            // Loop through the process of showing a view, then determining the next view until the user has elected to close out 
            // of the deactivation process.
            for(IWizardView view = new FormDeactivate(); view != null; view = view.ShowView())
            {
                // The loop body is empty on purpose. ShowView shows each view and returns the next
                // one, and null ends the loop.
                ;
            }

            // If the deactivation step did complete
            if(API.RegistrationAccess.Instance.DeactivationResult)
            {
                // Close the app.
                Application.Exit();
            }
        }

        /// <summary>Gets the caption for forms in our deactivation process</summary>
        internal static string FormCaption
        {
            // For example, a product name "X" gives "X " followed by the LicenseDeactivation
            // string.
            get
            {
                // Return the caption, which contains the product name followed by the license deactivation text
                return string.Format("{0} {1}", API.AppConfig.Instance.ProductName, Strings.LicenseDeactivation);
            }
        }
    }

    #endregion
}
