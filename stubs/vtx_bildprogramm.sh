#!/bin/sh
# Stand-in for the imaging program that the patient window's VTX export starts (option 9999;
# Patient.tsbtnVTX_Click runs Process.Start(<option 9999>, <option 9998>\<PatientNr>.ini)).
# It only records the ini path it was started with, one line per start, in
# ${TMPDIR:-/tmp}/vtx_bildprogramm.log.
printf '%s\n' "$1" >> "${TMPDIR:-/tmp}/vtx_bildprogramm.log"
