/*
 * Picture-box arrows that stay at a fixed 30 by 20 size and show one image when enabled and
 * another when disabled. Subclasses set a left or right image pair, then call OnEnabledChanged
 * once so the first image matches the starting Enabled state.
 */
using System;
using System.Windows.Forms;
using Dorvodor.Registration.Gui.Properties;

namespace Dorvodor.Registration.Gui
{
    internal class Arrow : PictureBox
    {
        public Arrow()
        {
            Size = FixedSize;
            SizeMode = PictureBoxSizeMode.StretchImage;
        }

        /// <summary>
        /// Write-only; setting an image does not change what is shown until the next
        /// OnEnabledChanged call.
        /// </summary>
        protected System.Drawing.Image EnabledImage { set { enabledImage = value; } }
        protected System.Drawing.Image DisabledImage { set { disabledImage = value; } }

        protected override void OnResize(EventArgs e)
        {
            // Any resize from layout or user code is reverted here, so the size set in the
            // constructor always wins.
            Size = FixedSize;
            base.OnResize(e);
        }

        protected override void OnEnabledChanged(EventArgs e)
        {
            if (Enabled)
                Image = enabledImage;
            else
                Image = disabledImage;

            base.OnEnabledChanged(e);
        }

        System.Drawing.Image enabledImage;
        System.Drawing.Image disabledImage;

        static System.Drawing.Size FixedSize = new System.Drawing.Size(30, 20);
    }

    internal class BackArrow : Arrow
    {
        public BackArrow()
        {
            EnabledImage = Resources.ArrowLeftGreen;
            DisabledImage = Resources.ArrowLeftGray;
            OnEnabledChanged(EventArgs.Empty);
        }
    }

    internal class NextArrow : Arrow
    {
        public NextArrow()
        {
            EnabledImage = Resources.ArrowRightGreen;
            DisabledImage = Resources.ArrowRightGray;
            OnEnabledChanged(EventArgs.Empty);
        }
    }
}
