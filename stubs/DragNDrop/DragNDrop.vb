' Stand-in for DragNDrop (work in progress).
