/* Stand-in for the Contour library that PlotFileViewControl declares (Lib "Contour"), a native
 * library this machine does not have. It keeps the grid, its minimum and maximum and the contour
 * levels, and computes the contour lines by marching squares, as one two-point polyline per
 * crossed grid cell and level. It computes no filled polygons (their count is 0), and its
 * drawing calls onto a device context, axes and colour scale draw nothing.
 * Return codes: 0 done, -1 error, -2 no memory. */
#include <stdlib.h>
#include <string.h>

typedef struct { double x[2], y[2], value; } Segment;

static double *gx, *gy, *gv;
static int nx, ny, axisCount, segmentCount, segmentCapacity;
static Segment *segments;

static int copy(double **to, const double *from, int n)
{
    free(*to);
    *to = malloc(sizeof(double) * n);
    if (*to == NULL) return -2;
    memcpy(*to, from, sizeof(double) * n);
    return 0;
}

int ContourCreate(void) { return 0; }

int ContourDelete(void)
{
    free(gx); free(gy); free(gv); free(segments);
    gx = gy = gv = NULL;
    segments = NULL;
    nx = ny = segmentCount = segmentCapacity = 0;
    return 0;
}

/* The values run along x first: aV[j * nX + i] is at (aX[i], aY[j]). */
int ContourSetGrid(int nX, int nY, const double *aX, const double *aY, const double *aV)
{
    if (nX < 2 || nY < 2) return -1;
    nx = nX;
    ny = nY;
    segmentCount = 0;
    return copy(&gx, aX, nX) || copy(&gy, aY, nY) || copy(&gv, aV, nX * nY) ? -2 : 0;
}

int ContourGridGetMinMax(double *dMin, double *dMax)
{
    if (gv == NULL) return -1;
    *dMin = *dMax = gv[0];
    for (int k = 1; k < nx * ny; k++) {
        if (gv[k] < *dMin) *dMin = gv[k];
        if (gv[k] > *dMax) *dMax = gv[k];
    }
    return 0;
}

/* Adds the point where the level crosses the edge from node a to node b, if it does. */
static void crossing(int a, int b, double level, double *x, double *y, int *n)
{
    double va = gv[a], vb = gv[b];
    if ((va < level) == (vb < level)) return;
    double t = (level - va) / (vb - va);
    x[*n] = gx[a % nx] + t * (gx[b % nx] - gx[a % nx]);
    y[*n] = gy[a / nx] + t * (gy[b / nx] - gy[a / nx]);
    (*n)++;
}

int ContourCalculateContours(int nCount, const double *aElevations)
{
    if (gv == NULL) return -1;
    segmentCount = 0;
    for (int l = 0; l < nCount; l++) {
        for (int j = 0; j + 1 < ny; j++) {
            for (int i = 0; i + 1 < nx; i++) {
                int c00 = j * nx + i, c10 = c00 + 1, c01 = c00 + nx, c11 = c01 + 1, n = 0;
                double x[4], y[4];
                crossing(c00, c10, aElevations[l], x, y, &n);
                crossing(c10, c11, aElevations[l], x, y, &n);
                crossing(c11, c01, aElevations[l], x, y, &n);
                crossing(c01, c00, aElevations[l], x, y, &n);
                for (int p = 0; p + 1 < n; p += 2) {
                    if (segmentCount == segmentCapacity) {
                        int capacity = segmentCapacity ? 2 * segmentCapacity : 1024;
                        Segment *grown = realloc(segments, sizeof(Segment) * capacity);
                        if (grown == NULL) return -2;
                        segments = grown;
                        segmentCapacity = capacity;
                    }
                    Segment s = { { x[p], x[p + 1] }, { y[p], y[p + 1] }, aElevations[l] };
                    segments[segmentCount++] = s;
                }
            }
        }
    }
    return 0;
}

int ContourGetPolylinesCount(void) { return segmentCount; }

int ContourGetPolylineParameters(int idx, int *nCount, double *dValue)
{
    if (idx < 0 || idx >= segmentCount) return -1;
    *nCount = 2;
    *dValue = segments[idx].value;
    return 0;
}

int ContourGetPolylineVertices(int idx, int *nCount, double *aCoordX, double *aCoordY)
{
    if (idx < 0 || idx >= segmentCount) return -1;
    *nCount = 2;
    memcpy(aCoordX, segments[idx].x, sizeof segments[idx].x);
    memcpy(aCoordY, segments[idx].y, sizeof segments[idx].y);
    return 0;
}

/* No filled polygons are computed. */
int ContourGetPolygonsCount(void) { return 0; }
int ContourGetPolygonsParameters(int idx, int *nCount, double *dValue) { return -1; }
int ContourGetPolygonColorIndex(int idx) { return -1; }
int ContourGetPolygonVertices(int idx, int *nCount, double *aCoordX, double *aCoordY) { return -1; }

/* Axes: each added axis gets the next index; nothing is drawn. */
int ContourAxisAdd(const char *sAxeType) { return axisCount++; }
int ContourAxisSetFontHeight(int nAxe, int nFontHeight) { return 0; }
int ContourAxisSetTitle(int nAxe, const char *sTitle) { return 0; }
int ContourAxisCalculate(void) { return 0; }
int ContourAxisSimpleDraw(void) { return 0; }

/* Colour scale and canvas settings are accepted; nothing is drawn. */
int ContourColorScaleCreate(void) { return 0; }
int ContourColorScaleSetColorCount(int nCount) { return 0; }
int ContourColorScaleSetLimits(double dMin, double dMax) { return 0; }
int ContourColorScaleSetMinMaxColors(int colorMin, int colorMax) { return 0; }
int ContourColorScaleSetColor(int idx, int color) { return 0; }
int ContourColorScaleSetDecimalPlace(int n) { return 0; }
int ContourColorScaleSetShowItemBoundaries(int nYes) { return 0; }
int ContourColorScaleDraw(void) { return 0; }
int ContourCanvasSetHDC(int hDC) { return 0; }
int ContourCanvasSetXYRate(int nXYRate) { return 0; }
int ContourCanvasSetSize(int nWidth, int nHeight) { return 0; }
int ContourCanvasSetLimits(double dXmin, double dYmin, double dXmax, double dYmax) { return 0; }
int ContourCanvasSetFontFaceName(const char *sName) { return 0; }
int ContourCanvasSetFontHeight(int nHeight) { return 0; }
int ContourCanvasSetLineWidth(int nWidth) { return 0; }
int ContourCanvasSetTextColor(int color) { return 0; }
int ContourCanvasSetLineColor(int color) { return 0; }
int ContourCanvasSetLabelValue(double dValue) { return 0; }
int ContourCanvasSetPolygonColorIndex(int idxColor) { return 0; }
int ContourCanvasDrawPolygonContour(int nCount, const double *aCoordX, const double *aCoordY) { return 0; }
int ContourCanvasDrawContour(int nCount, const double *dX, const double *dY) { return 0; }
int ContourLabelSetDecimalPlace(int nDecimalPlace) { return 0; }
int ContourCreateClipRegion(void) { return 0; }
int ContourDeleteClipRegion(void) { return 0; }
