using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace CWActivationUI.Helper
{
    /// <summary>
    /// Keeps the animated images (such as the loader) shown in a grid's cells moving: each one is
    /// handed to ImageAnimator when a cell first paints it, and every new frame repaints the cells
    /// that showed it.
    /// </summary>
    public class DataGridViewImageAnimator
    {
        private readonly DataGridView _grid;
        // The cells (column, row) that painted each animating image since its last frame, and the
        // handler ImageAnimator calls for it (it may call it without naming the image).
        private readonly Dictionary<Image, HashSet<Point>> _cells = new Dictionary<Image, HashSet<Point>>();
        private readonly Dictionary<Image, EventHandler> _handlers = new Dictionary<Image, EventHandler>();

        public DataGridViewImageAnimator(DataGridView grid)
        {
            _grid = grid;
            _grid.CellPainting += Grid_CellPainting;
            _grid.Disposed += Grid_Disposed;
        }

        private void Grid_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            Image image = e.Value as Image;
            if (image == null || !ImageAnimator.CanAnimate(image))
                return;
            lock (_cells)
            {
                if (!_cells.ContainsKey(image))
                {
                    _cells[image] = new HashSet<Point>();
                    _handlers[image] = (s, args) => OnFrameChanged(image);
                    ImageAnimator.Animate(image, _handlers[image]);
                }
                _cells[image].Add(new Point(e.ColumnIndex, e.RowIndex));
            }
            // The cell then paints the current frame.
            ImageAnimator.UpdateFrames(image);
        }

        /// <summary>
        /// Called by ImageAnimator on its own thread; the repaint is passed to the grid's thread.
        /// An image no cell painted since the last frame is no longer shown and stops animating.
        /// </summary>
        private void OnFrameChanged(Image image)
        {
            List<Point> cells;
            lock (_cells)
            {
                HashSet<Point> painted;
                if (!_cells.TryGetValue(image, out painted))
                    return;
                if (painted.Count == 0)
                {
                    _cells.Remove(image);
                    ImageAnimator.StopAnimate(image, _handlers[image]);
                    _handlers.Remove(image);
                    return;
                }
                cells = new List<Point>(painted);
                painted.Clear();
            }
            if (!_grid.IsHandleCreated || _grid.IsDisposed)
                return;
            _grid.BeginInvoke((MethodInvoker)delegate
            {
                foreach (Point cell in cells)
                {
                    if (cell.X < _grid.ColumnCount && cell.Y < _grid.RowCount)
                        _grid.InvalidateCell(cell.X, cell.Y);
                }
            });
        }

        private void Grid_Disposed(object sender, EventArgs e)
        {
            lock (_cells)
            {
                foreach (KeyValuePair<Image, EventHandler> animation in _handlers)
                    ImageAnimator.StopAnimate(animation.Key, animation.Value);
                _cells.Clear();
                _handlers.Clear();
            }
        }
    }
}
