// leftmenu.js - menu of the WebHelp left frame (skins 1-5).
// leftmenu.html writes each chapter as <div class='menu' onclick="SwitchMenu('subN')"> followed by
// its pages in <span class='options' id='subN'>, which leftmenu.css hides. A click shows or hides them.
function SwitchMenu(id) {
	var sub = document.getElementById(id);
	if (sub) sub.style.display = (sub.style.display == 'block') ? 'none' : 'block';
}
