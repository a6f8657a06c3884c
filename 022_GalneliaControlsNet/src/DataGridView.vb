Imports System.ComponentModel, System.Windows.Forms.VisualStyles, System.ComponentModel.Design, System.Windows.Forms.PropertyGridInternal
Imports System.Drawing.Design
Imports System.Drawing.Imaging.ColorMatrix
Imports System.Drawing.Drawing2D
