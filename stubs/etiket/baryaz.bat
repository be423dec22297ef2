#!/bin/sh
# Stand-in for the label printer that baryaz.bat feeds (a device, not here): barkod1 writes the filled
# label into out.txt in the current folder and starts baryaz.bat; this stand-in "prints" it by adding
# it to etiket_yazici.txt there, one label after another.
cat out.txt >> etiket_yazici.txt
